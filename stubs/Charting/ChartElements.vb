' Stand-in for the framework's chart elements (see Chart.vb): only the types and members that the
' Statistics window sets. Settings that a plain bar chart does not show are only kept.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartImageWrapMode
        Scaled
    End Enum

    Public Enum GradientStyle
        TopBottom
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color = Color.White
        ''' <summary>
        ''' The name of an image in the chart's Images, drawn scaled behind the bars; "" for none.
        ''' </summary>
        Public Property BackImage As String = ""
        Public Property BackImageWrapMode As ChartImageWrapMode
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Axis
        Public Property Interval As Double
        Public Property Title As String = ""
        Public Property TitleFont As New Font("Tahoma", 9)
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
    End Class

    Public Class LabelStyle
        Public Property Angle As Integer
    End Class

    Public Class Grid
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class Title
        Public Property Text As String = ""
        Public Property Font As New Font("Tahoma", 10)
    End Class

    ''' <summary>
    ''' Redraws its chart whenever a title is added or the titles are cleared, as each chart the
    ''' form shows starts with Titles.Clear.
    ''' </summary>
    Public Class TitleCollection
        Inherits Collection(Of Title)

        Private ReadOnly Owner As Chart

        Friend Sub New(Owner As Chart)
            Me.Owner = Owner
        End Sub

        Public Overloads Function Add(Text As String) As Title
            Dim NewTitle As New Title With {.Text = Text}
            Add(NewTitle)
            Return NewTitle
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As Title)
            MyBase.InsertItem(index, item)
            Owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner.Invalidate()
        End Sub
    End Class

    Public Class NamedImage
        Public Property Name As String
        Public Property Image As Image

        Public Sub New(Name As String, Image As Image)
            Me.Name = Name
            Me.Image = Image
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property IsVisibleInLegend As Boolean = True
        Public Property Font As New Font("Tahoma", 8)
        Public Property Color As Color = Color.SteelBlue
        Public Property BackSecondaryColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelBackColor As Color = Color.Transparent
        Public Property LabelForeColor As Color = Color.Black
        Public Property CustomProperties As String = ""
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property YValues As Double() = {0}
        Public Property ToolTip As String = ""
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        ''' <summary>
        ''' Replaces the points with one for each item of the data source: the xField value is its
        ''' axis label and the yFields value its first Y value. otherFields is not used.
        ''' </summary>
        Public Sub DataBind(dataSource As IEnumerable, xField As String, yFields As String, otherFields As String)
            Clear()
            For Each Item As Object In dataSource
                Dim Fields As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Item)
                Dim YValue As Object = Fields(yFields).GetValue(Item)
                Add(New DataPoint With {
                    .AxisLabel = Convert.ToString(Fields(xField).GetValue(Item)),
                    .YValues = {If(IsDBNull(YValue), 0, Convert.ToDouble(YValue))}})
            Next
        End Sub
    End Class

End Namespace
