' Stand-in for the PresentationControls CheckBoxComboBox control (not served): a ComboBox whose
' drop-down shows a check box per item, with only the members NordaRia calls. Items(0) is the
' control's own entry, hidden from the drop-down, showing the checked items' text; the caller's
' items follow from 1, and CheckBoxItems(i) is the check box of Items(i).
Namespace PresentationControls

    Public Class CheckBoxComboBox
        Inherits ComboBox

        ''' <summary>Raised when an item's check changes; the sender is the item.</summary>
        Public Event CheckBoxCheckedChanged As EventHandler

        Private m_pCheckBoxItems As New CheckBoxComboBoxItemList()
        Private m_pPanel As New FlowLayoutPanel() With {.FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoSize = True, .BorderStyle = BorderStyle.FixedSingle}
        Private m_pDropDown As New Form() With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}

        Public Property CheckBoxProperties As New CheckBoxProperties()
        Public Property DisplayMemberSingleItem As String = ""

        Public Sub New()
            m_pDropDown.Controls.Add(m_pPanel)
            AddHandler m_pDropDown.Deactivate, Sub() m_pDropDown.Hide()
            Items.Add(New CheckBoxComboBoxSummary(Me))
            SelectedIndex = 0
        End Sub

        ''' <summary>Brings the check boxes in line with Items first.</summary>
        Public ReadOnly Property CheckBoxItems As CheckBoxComboBoxItemList
            Get
                Dim pList = m_pCheckBoxItems.m_pList
                For i As Integer = 0 To Items.Count - 1
                    If i < pList.Count AndAlso pList(i).m_pValue Is Items(i) Then Continue For
                    Dim pItem As New CheckBoxComboBoxItem(Items(i)) With {.ForeColor = CheckBoxProperties.ForeColor, .AutoSize = True}
                    AddHandler pItem.CheckedChanged, AddressOf OnItemCheckedChanged
                    If i < pList.Count Then pList(i) = pItem Else pList.Add(pItem)
                Next
                If pList.Count > Items.Count Then pList.RemoveRange(Items.Count, pList.Count - Items.Count)
                Return m_pCheckBoxItems
            End Get
        End Property

        Friend Function GetCheckedText() As String
            Dim pList As New List(Of String)
            For Each pItem In m_pCheckBoxItems.m_pList.Skip(1)
                If pItem.Checked Then pList.Add(pItem.Text)
            Next
            Return String.Join(", ", pList)
        End Function

        Private Sub OnItemCheckedChanged(sender As Object, e As EventArgs)
            RaiseEvent CheckBoxCheckedChanged(sender, e)
            If Items.Count > 0 Then RefreshItem(0)
            Invalidate()
        End Sub

        ''' <summary>The hidden entry stays the one shown.</summary>
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If SelectedIndex > 0 Then SelectedIndex = 0 Else MyBase.OnSelectedIndexChanged(e)
        End Sub

        ''' <summary>Shows the check boxes instead of the list.</summary>
        Protected Overrides Sub OnDropDown(e As EventArgs)
            MyBase.OnDropDown(e)
            BeginInvoke(New MethodInvoker(AddressOf ShowCheckBoxes))
        End Sub

        Private Sub ShowCheckBoxes()
            DroppedDown = False
            Dim pList = CheckBoxItems.m_pList
            m_pPanel.Controls.Clear()
            For i As Integer = 1 To pList.Count - 1
                m_pPanel.Controls.Add(pList(i))
            Next
            m_pPanel.MinimumSize = New Size(Width, 0)
            m_pDropDown.Location = PointToScreen(New Point(0, Height))
            m_pDropDown.Show(FindForm())
        End Sub
    End Class

    ''' <summary>The hidden entry at index 0: its text is the checked items' text.</summary>
    Friend Class CheckBoxComboBoxSummary
        Private m_pOwner As CheckBoxComboBox

        Public Sub New(pOwner As CheckBoxComboBox)
            m_pOwner = pOwner
        End Sub

        Public Overrides Function ToString() As String
            Return m_pOwner.GetCheckedText()
        End Function
    End Class

    Public Class CheckBoxComboBoxItem
        Inherits CheckBox

        Friend m_pValue As Object

        Public Sub New(pValue As Object)
            m_pValue = pValue
            If TypeOf pValue IsNot CheckBoxComboBoxSummary Then Text = pValue & ""
        End Sub
    End Class

    Public Class CheckBoxComboBoxItemList
        Friend m_pList As New List(Of CheckBoxComboBoxItem)

        Default Public ReadOnly Property Item(ByVal nIndex As Integer) As CheckBoxComboBoxItem
            Get
                Return m_pList(nIndex)
            End Get
        End Property

        ''' <summary>The first item with this text, or Nothing.</summary>
        Default Public ReadOnly Property Item(ByVal szText As String) As CheckBoxComboBoxItem
            Get
                Return m_pList.Find(Function(p) p.Text = szText)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_pList.Count
            End Get
        End Property
    End Class

    Public Class CheckBoxProperties
        Public Property ForeColor As Color = SystemColors.ControlText
    End Class

End Namespace
