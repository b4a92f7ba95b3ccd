' Keeps the entry at index 1 exclusive from entries at index 2 and up, and checks it again when
' none of them is checked. Entry 0 is never read or changed, and entries are matched by Text.
Imports PresentationControls

Public Class VSCheckComboBox
    Inherits CheckBoxComboBox

    Private Sub VSCheckComboBox_CheckBoxCheckedChanged(sender As Object, e As EventArgs) Handles MyBase.CheckBoxCheckedChanged
        Dim mycheck As CheckBoxComboBoxItem = CType(sender, CheckBoxComboBoxItem)

        ' Any entry whose text equals entry 1's text takes this branch.
        If mycheck.Text = Me.CheckBoxItems(1).Text Then
            '전체, 미상선택시 다른 
            If mycheck.Checked Then
                ' Unchecking entry 1 leaves the other entries unchanged.
                For i As Integer = 2 To Me.CheckBoxItems.Count - 1
                    Me.CheckBoxItems(i).Checked = False
                Next
            End If
        Else
            Dim bIsItemEntry As Boolean = False

            For i As Integer = 2 To Me.CheckBoxItems.Count - 1
                If mycheck.Text = Me.CheckBoxItems(i).Text Then
                    bIsItemEntry = True
                    Exit For
                End If
            Next

            ' A change to entry 0 matches nothing here, so nothing happens.
            If bIsItemEntry Then
                Dim bAnyChecked As Boolean = False

                For i As Integer = 2 To Me.CheckBoxItems.Count - 1
                    If Me.CheckBoxItems(i).Checked Then
                        bAnyChecked = True
                    End If
                Next
                ' With entries 2 to 4 clear, checking entry 3 clears entry 1, and unchecking it
                ' again re-checks entry 1.
                Me.CheckBoxItems(1).Checked = Not bAnyChecked
            End If

        End If
    End Sub

    Private Sub VSCheckComboBox_SelectedValueChanged(sender As Object, e As EventArgs) Handles Me.SelectedValueChanged

    End Sub

End Class
