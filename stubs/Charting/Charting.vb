' Stand-in for the chart control (System.Windows.Forms.DataVisualization.Charting), whose Mono
' version throws NotImplementedException. It keeps what the program sets and paints each series
' plainly: a line, or bars for the column types, with its X labels and, where asked, its values
' (a FastLine draws none). It paints again when what it draws is changed.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line
        FastLine
        Column
        RangeColumn
    End Enum

    Public Enum LightStyle
        None
        Simplistic
    End Enum

    Public Enum ChartDashStyle
        Solid
        Dot
    End Enum

    <Flags()>
    Public Enum LabelAutoFitStyles
        None = 0
        LabelsAngleStep90 = 32
    End Enum

    Public Enum ChartColorPalette
        None
        Fire
    End Enum

    ''' <summary>A chart: series drawn over its first chart area, with its first legend.</summary>
    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property Series As New SeriesCollection(Me)
        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)(Me)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)(Me)
        ''' <summary>
        ''' Stored only: OnPaint never reads it and draws each series in its own Color, SteelBlue
        ''' unless set. The library's chart instead gives series without a set color the palette's
        ''' colors, BrightPastel by default.
        ''' </summary>
        Public Property Palette As ChartColorPalette = ChartColorPalette.None

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim G As Graphics = e.Graphics
            Dim Area As ChartArea = ChartAreas(0)
            Dim Plot As New Rectangle(50, 30, Math.Max(Width - 70, 10), Math.Max(Height - 90, 10))
            Dim Count As Integer = If(Series.Count = 0, 0, Series.Max(Function(S) S.Points.Count))
            ' The Y scale here runs to 1.1 times the largest value, and at least to 1.1. For
            ' example, a largest value of 200 gives a top of 220, with five grid lines at steps of
            ' 44. The grid's and labels' Interval are ignored. The library rounds the axis to
            ' readable steps and honors those intervals.
            Dim Top As Double = Math.Max(1, Series.SelectMany(Function(S) S.Points).Select(Function(P) P.YValues(0)).DefaultIfEmpty(0).Max()) * 1.1
            Dim Step_X As Single = Plot.Width / Math.Max(Count, 1)
            Dim To_Y = Function(V As Double) CSng(Plot.Bottom - V / Top * Plot.Height)

            G.DrawRectangle(Pens.Black, Plot)
            Using Grid_Pen As New Pen(Area.AxisY.MajorGrid.LineColor) With {.DashStyle = If(Area.AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dot, DashStyle.Dot, DashStyle.Solid)}
                For i As Integer = 0 To 4
                    Dim Y As Single = To_Y(Top * i / 5)
                    If Area.AxisY.MajorGrid.Enabled Then G.DrawLine(Grid_Pen, Plot.Left, Y, Plot.Right, Y)
                    G.DrawString(Format(Top * i / 5, "#,##0.##"), Font, Brushes.Black, 2, Y - 6)
                Next
            End Using
            For s As Integer = 0 To Series.Count - 1
                Dim Item As Series = Series(s)
                Dim Points As PointF() = Item.Points.Select(Function(P, i) New PointF(Plot.Left + Step_X * (i + 0.5F), To_Y(P.YValues(0)))).ToArray()
                Using Brush As New SolidBrush(Item.Color), Line_Pen As New Pen(Item.Color, 2)
                    If Item.ChartType = SeriesChartType.Column OrElse Item.ChartType = SeriesChartType.RangeColumn Then
                        For Each P As PointF In Points
                            G.FillRectangle(Brush, P.X - Step_X / 4, P.Y, Step_X / 2, Plot.Bottom - P.Y)
                        Next
                    ElseIf Points.Length > 1 Then
                        G.DrawLines(Line_Pen, Points)
                    End If
                    For i As Integer = 0 To Points.Length - 1
                        If Item.IsValueShownAsLabel AndAlso Item.ChartType <> SeriesChartType.FastLine Then G.DrawString(Format(Item.Points(i).YValues(0), "#,##0.##"), Item.Font, Brushes.Black, Points(i).X, Points(i).Y - 14)
                        If s = 0 Then G.DrawString(Item.Points(i).AxisLabel, Font, Brushes.Black, Points(i).X - 18, Plot.Bottom + 4)
                    Next
                    If Legends.Count > 0 AndAlso Legends(0).Enabled Then
                        G.FillRectangle(Brush, Plot.Right - 110, 6 + s * 14, 10, 10)
                        G.DrawString(Item.Name, Legends(0).Font, Brushes.Black, Plot.Right - 96, 4 + s * 14)
                    End If
                End Using
            Next
            G.DrawString(Area.AxisX.Title, Area.AxisX.TitleFont, New SolidBrush(Area.AxisX.TitleForeColor), Plot.Left, Plot.Bottom + 24)
        End Sub

    End Class

    ''' <summary>Something of a chart that is found by its name.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
        Friend Owner As Chart

        ''' <summary>Paints the chart again, once it holds this element.</summary>
        Friend Overridable Sub Repaint()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

    End Class

    ''' <summary>Something of a chart that is switched on or off; the switch paints the chart again.</summary>
    Public MustInherit Class ChartSwitchedElement
        Inherits ChartNamedElement
        Private iEnabled As Boolean = True

        Public Property Enabled As Boolean
            Get
                Return iEnabled
            End Get
            Set(ByVal Value As Boolean)
                iEnabled = Value
                Repaint()
            End Set
        End Property

    End Class

    ''' <summary>Elements by position or by name; a change repaints the chart.</summary>
    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly iOwner As Chart

        Friend Sub New(ByVal Owner As Chart)
            iOwner = Owner
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal Name As String) As T
            Get
                ' A missing name throws InvalidOperationException from First here. The library's
                ' collection throws ArgumentException.
                Return Me.First(Function(Element) Element.Name = Name)
            End Get
        End Property

        ''' <summary>
        ''' Names are not checked here, so two elements may share one. The library throws
        ''' ArgumentException when an added element's name is already taken.
        ''' </summary>
        Protected Overrides Sub InsertItem(ByVal Index As Integer, ByVal Element As T)
            Element.Owner = iOwner
            MyBase.InsertItem(Index, Element)
            iOwner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            iOwner.Invalidate()
        End Sub

    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)

        Friend Sub New(ByVal Owner As Chart)
            MyBase.New(Owner)
        End Sub

        Public Overloads Function Add(ByVal Name As String) As Series
            Add = New Series(Name)
            Add(Add)
        End Function

    End Class

    ''' <summary>
    ''' BackColor, Area3DStyle and the secondary axes are kept but never drawn. So are an axis's
    ''' LabelAutoFitStyle and LabelStyle, so X labels always lie flat. The library's chart uses all
    ''' of these.
    ''' </summary>
    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BackColor As Color = Color.Transparent
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public ReadOnly Property AxisX As New Axis(Me)
        Public ReadOnly Property AxisY As New Axis(Me)
        Public ReadOnly Property AxisX2 As New Axis(Me)
        Public ReadOnly Property AxisY2 As New Axis(Me)
    End Class

    Public Class ChartArea3DStyle
        Public Property LightStyle As LightStyle = LightStyle.Simplistic
        Public Property Enable3D As Boolean = False
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As Font = SystemFonts.DefaultFont
        Public Property TitleForeColor As Color = Color.Black
        Public Property LabelAutoFitStyle As LabelAutoFitStyles = LabelAutoFitStyles.None
        Public ReadOnly Property MajorGrid As Grid
        Public ReadOnly Property LabelStyle As New LabelStyle

        Friend Sub New(ByVal Area As ChartArea)
            MajorGrid = New Grid(Area)
        End Sub

    End Class

    Public Class Grid
        Inherits ChartSwitchedElement
        Public Property LineColor As Color = Color.Black
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public Property Interval As Double = 0
        Private ReadOnly iArea As ChartArea

        Friend Sub New(ByVal Area As ChartArea)
            iArea = Area
        End Sub

        ''' <summary>A grid paints the chart of its area again.</summary>
        Friend Overrides Sub Repaint()
            iArea.Repaint()
        End Sub

    End Class

    Public Class LabelStyle
        Public Property Interval As Double = 0
    End Class

    Public Class Legend
        Inherits ChartSwitchedElement
        Public Property Font As Font = SystemFonts.DefaultFont
        Public Property TitleFont As Font = SystemFonts.DefaultFont
        Public Property IsTextAutoFit As Boolean = True
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property Font As Font = SystemFonts.DefaultFont
        Public Property Color As Color = Color.SteelBlue
        Public ReadOnly Property Points As New DataPointCollection(Me)
        Private iChartType As SeriesChartType = SeriesChartType.Column
        Private iIsValueShownAsLabel As Boolean = False

        Public Sub New()
        End Sub

        Public Sub New(ByVal Name As String)
            Me.Name = Name
        End Sub

        Public Property ChartType As SeriesChartType
            Get
                Return iChartType
            End Get
            Set(ByVal Value As SeriesChartType)
                iChartType = Value
                Repaint()
            End Set
        End Property

        ''' <summary>Whether the values stand over the points; a FastLine series draws none all the same.</summary>
        Public Property IsValueShownAsLabel As Boolean
            Get
                Return iIsValueShownAsLabel
            End Get
            Set(ByVal Value As Boolean)
                iIsValueShownAsLabel = Value
                Repaint()
            End Set
        End Property

    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property YValues As Double() = {0}
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly iSeries As Series

        Friend Sub New(ByVal Owner As Series)
            iSeries = Owner
        End Sub

        ''' <summary>One point per pair of X label and Y value, in place of the points there were.</summary>
        Public Sub DataBindXY(ByVal X_Values As IEnumerable, ByVal Y_Values As IEnumerable)
            Clear()
            For Each Pair In X_Values.Cast(Of Object).Zip(Y_Values.Cast(Of Object), Function(X, Y) New DataPoint With {.AxisLabel = CStr(X), .YValues = {CDbl(Y)}})
                Add(Pair)
            Next
            iSeries.Repaint()
        End Sub

    End Class

End Namespace
