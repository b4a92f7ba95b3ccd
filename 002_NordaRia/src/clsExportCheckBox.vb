''' <summary>
''' A CheckBox that also holds two strings, ColumnName and ColumnText, which start empty and are
''' stored and returned as given, without validation and without changing the control's own Text.
''' </summary>
Public Class clsExportCheckBox
    Inherits CheckBox

    Private _ColumnName As String = ""
    Public Property ColumnName() As String
        Get
            Return _ColumnName
        End Get
        Set(value As String)
            _ColumnName = value
        End Set
    End Property

    Private _ColumnText As String = ""
    Public Property ColumnText() As String
        Get
            Return _ColumnText
        End Get
        Set(value As String)
            _ColumnText = value
        End Set
    End Property
End Class
