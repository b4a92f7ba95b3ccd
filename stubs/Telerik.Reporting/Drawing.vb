' Stand-in for Telerik Reporting's Telerik.Reporting.Drawing namespace (not served): units, sizes,
' margins and the style values that NordaRia's report classes set. Only what they call.
Namespace Telerik.Reporting.Drawing

    Public Enum UnitType
        Cm
        Point
    End Enum

    Public Structure Unit
        Public ReadOnly Value As Double
        Public ReadOnly Type As UnitType

        Public Sub New(ByVal dValue As Double, ByVal nType As UnitType)
            Value = dValue
            Type = nType
        End Sub

        Public Shared Function Cm(ByVal dValue As Double) As Unit
            Return New Unit(dValue, UnitType.Cm)
        End Function

        Public Shared Function Point(ByVal dValue As Double) As Unit
            Return New Unit(dValue, UnitType.Point)
        End Function

        Friend Function InCm() As Double
            Return If(Type = UnitType.Point, Value * 2.54 / 72, Value)
        End Function
    End Structure

    Public Structure PointU
        Public ReadOnly X As Unit
        Public ReadOnly Y As Unit

        Public Sub New(ByVal pX As Unit, ByVal pY As Unit)
            X = pX
            Y = pY
        End Sub
    End Structure

    Public Structure SizeU
        Public ReadOnly Width As Unit
        Public ReadOnly Height As Unit

        Public Sub New(ByVal pWidth As Unit, ByVal pHeight As Unit)
            Width = pWidth
            Height = pHeight
        End Sub
    End Structure

    Public Class MarginsU
        Public Property Left As Unit
        Public Property Right As Unit
        Public Property Top As Unit
        Public Property Bottom As Unit

        Public Sub New()
        End Sub

        Public Sub New(ByVal pLeft As Unit, ByVal pRight As Unit, ByVal pTop As Unit, ByVal pBottom As Unit)
            Left = pLeft
            Right = pRight
            Top = pTop
            Bottom = pBottom
        End Sub
    End Class

    Public Enum BorderType
        None
        Solid
        Dotted
    End Enum

    Public Enum HorizontalAlign
        Left
        Center
        Right
    End Enum

    Public Enum VerticalAlign
        Middle
    End Enum

    ''' <summary>
    ''' Only Visible has an effect in this stub, through Report.RenderText skipping hidden items;
    ''' colors, alignment, borders, padding and font are stored but never drawn, and StyleRule
    ''' entries in a report's StyleSheet are never applied, while Telerik Reporting renders all of
    ''' them.
    ''' </summary>
    Public Class Style
        Public Property Visible As Boolean = True
        Public Property Color As System.Drawing.Color
        Public Property BackgroundColor As System.Drawing.Color
        Public Property TextAlign As HorizontalAlign
        Public Property VerticalAlign As VerticalAlign
        Public ReadOnly Property BorderStyle As New Sides(Of BorderType)
        Public ReadOnly Property BorderWidth As New Sides(Of Unit)
        Public ReadOnly Property Padding As New Sides(Of Unit)
        Public ReadOnly Property Font As New FontValues

        Public Class Sides(Of T)
            Public Property [Default] As T
            Public Property Top As T
            Public Property Left As T
            Public Property Bottom As T
            Public Property Right As T
        End Class

        Public Class FontValues
            Public Property Name As String = ""
            Public Property Size As Unit
            Public Property Bold As Boolean
            Public Property Italic As Boolean
            Public Property Underline As Boolean
            Public Property Strikeout As Boolean
        End Class
    End Class

    Public Interface ISelector
    End Interface

    Public Class StyleSelector
        Implements ISelector
        Public ReadOnly Property StyleName As String

        Public Sub New(ByVal szStyleName As String)
            StyleName = szStyleName
        End Sub
    End Class

    Public Class StyleRule
        Public ReadOnly Property Selectors As New List(Of ISelector)
        Public ReadOnly Property Style As New Style
    End Class
End Namespace
