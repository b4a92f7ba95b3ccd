''' <summary>
''' Checks that check-box entries 1 and 2 of a VSCheckComboBox exclude each other in both directions
''' after the all-readers entry is ticked by its text, and what item 2 reads afterwards.
''' </summary>
Public Class CheckComboTests
    <Fact>
    Public Sub ReaderAndAllExcludeEachOther()
        Dim pCombo As New VSCheckComboBox()
        pCombo.Items.Add("전체순찰리더기")
        pCombo.Items.Add("[001] 정문")
        pCombo.Items.Add("[002] 후문")
        pCombo.CheckBoxItems("전체순찰리더기").Checked = True

        pCombo.CheckBoxItems(2).Checked = True
        Assert.False(pCombo.CheckBoxItems(1).Checked)

        pCombo.CheckBoxItems(1).Checked = True
        Assert.False(pCombo.CheckBoxItems(2).Checked)
        Assert.Equal("[001] 정문", pCombo.Items(2).ToString())
    End Sub
End Class
