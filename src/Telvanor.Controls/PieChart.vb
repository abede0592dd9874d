Imports System.ComponentModel
Imports Telvanor.Types

''' <summary> Shows pie chart for some numbers </summary>
<ToolboxItem(True)>
Public Class PieChart
    Inherits TelvanorControl

#Region "   Init control"
    ''' <summary> It's auto-resize event </summary>
    ''' <remarks>http://msdn.microsoft.com/library/system.windows.forms.control.resize.aspx
    ''' </remarks>
    Private Sub AutoRefreshChart(sender As Object, e As EventArgs) Handles Me.Resize
        ' Resizing always redraws the chart, whatever AutoRedraw is set to.
        Refresh()
    End Sub
    ''' <summary> Public constructor for control </summary>
    Public Sub New()
        InitializeComponent()

        ' setup default colors
        Me.BackColor = BackgroundColor
        picChart.BackColor = BackgroundColor
        ' This draws once at the designer size; later draws follow Resize or, with AutoRedraw on,
        ' property changes.
        Refresh()
    End Sub
#End Region

#Region "   Local variables"


    ''' <summary> Automatic redraw </summary>
    Private _autoRefreshChart As Boolean = False
    ''' <summary> A local value backgroundColor</summary>
    Private _backgroundColor As Color = Color.Transparent
    ''' <summary> A local value for disk caption</summary>
    Private diskCaption As String
    ''' <summary> A local value for disk color light</summary>
    Private _diskColor1 As Color = Color.LightGreen
    ''' <summary> A local value for disk color middle</summary>
    Private _diskColor2 As Color = Color.Lime
    ''' <summary> A local value for disk color dark</summary>
    Private _diskColor3 As Color = Color.DarkGreen
    ''' <summary> A local value for in-cache caption</summary>
    Private inCacheCaption As String
    ''' <summary> A local value for lightAngle</summary>
    Private _lightAngle As Integer = 60
    ''' <summary> A local value for preseted disk colors </summary>
    Private _presetDiskColor As PieChartColors = Nothing
    ''' <summary> A local value for preseted segment colors </summary>
    Private _presetSegmentColor As PieChartColors = Nothing
    ''' <summary> A local value for segment percent </summary>
    Private _segment As Integer = 30
    ''' <summary> A local valu efor segment color light </summary>
    Private _segmentColor1 As Color = Color.LightBlue
    ''' <summary> A local value for segment color middle </summary>
    Private _segmentColor2 As Color = Color.Blue
    ''' <summary> A local value for segment color dark </summary>
    Private _segmentColor3 As Color = Color.DarkBlue
    ''' <summary> A local value for shadow </summary>
    Private _shadow As Boolean = True
    ''' <summary> A local value for smoothing qualuty </summary>
    Private _smoothingMode As Drawing2D.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
    ''' <summary> A loal value for total </summary>
    Private totalCaption As String
#End Region

#Region "   Public properties"
    ''' <summary> Allow auto-redraw on size, etc, changed </summary>
    ''' <value>True/False</value>
    ''' <returns>True/False</returns>
    <Category("Style")>
    <Description("Enabling redraw each time, when any property is changed")>
    <Browsable(True)>
    Public Property AutoRedraw() As Boolean
        Set(ByVal value As Boolean)
            _autoRefreshChart = value
            ' Turning it on redraws at once, so changes made while it was off become visible.
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _autoRefreshChart
        End Get
    End Property
    ''' <summary> Background color for control </summary>
    ''' <value>System.Color</value>
    ''' <returns>System.Color</returns>
    <Category("Style")>
    <Description("Background color for control")>
    <Browsable(True)>
    Public Property BackgroundColor() As Color
        Set(ByVal value As Color)
            _backgroundColor = value
            ' send same color to lower level - on PictureBox where we draw all
            Me.BackColor = _backgroundColor
            ' The control and the picture box share the colour, so the caption and label rows
            ' match the chart area.
            picChart.BackColor = _backgroundColor
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _backgroundColor
        End Get
    End Property
    ''' <summary> Caption for pie chart </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    <Category("Style")>
    <Description("Caption for pie chart")>
    <Browsable(True)>
    Public Property Caption() As String
        Set(ByVal value As String)
            diskCaption = value
            ' Labels repaint themselves, so Caption, InCache and Total do not depend on
            ' AutoRedraw.
            lblCaption.Text = diskCaption
        End Set
        Get
            Return diskCaption
        End Get
    End Property
    ''' <summary> Light color to draw disk (3d) </summary>
    ''' <value>System.Color</value>
    ''' <returns>System.Color</returns>
    <Category("Style")>
    <Description("The lightest color for disk")>
    <Browsable(True)>
    Public Property DiskColor1() As Color
        Set(ByVal value As Color)
            _diskColor1 = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _diskColor1
        End Get
    End Property
    ''' <summary> Middle color to draw disk (3d) </summary>
    ''' <value>System.Color</value>
    ''' <returns>System.Color</returns>
    <Category("Style")>
    <Description("The middle color for disk")>
    <Browsable(True)>
    Public Property DiskColor2() As Color
        Set(ByVal value As Color)
            _diskColor2 = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _diskColor2
        End Get
    End Property
    ''' <summary> Dark color to draw disk (3d) </summary>
    ''' <value>System.Color</value>
    ''' <returns>System.Color</returns>
    <Category("Style")>
    <Description("The darkest color for disk")>
    <Browsable(True)>
    Public Property DiskColor3() As Color
        Set(ByVal value As Color)
            _diskColor3 = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _diskColor3
        End Get
    End Property
    ''' <summary> Caption for "In cache" </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    Public Property InCache() As String
        Get
            Return inCacheCaption
        End Get
        Set(ByVal value As String)
            inCacheCaption = value
            lblInCache.Text = value
        End Set
    End Property
    ''' <summary> This is the angle to draw gradient </summary>
    ''' <value>Integer (degree)</value>
    ''' <returns>Integer (degree)</returns>
    <Category("Style")>
    <Description("The gradient angle")>
    <Browsable(True)>
    Public Property LightAngle() As Integer
        Set(ByVal value As Integer)
            _lightAngle = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _lightAngle
        End Get
    End Property
    ''' <summary> Some presets for colors </summary>
    ''' <value>PieChartColors</value>
    ''' <returns>PieChartColors</returns>
    <Category("Style")>
    <Description("Allow to set colors for disk by selecting preset")>
    <Browsable(True)>
    Public Property PresetDiskColor As PieChartColors
        Set(ByVal value As PieChartColors)
            _presetDiskColor = value
            ' A value matching none of the cases is still stored but leaves the disk colours
            ' unchanged. Later changes through DiskColor1..3 are not reflected back in this
            ' property.
            Select Case _presetDiskColor
                Case PieChartColors.Blue
                    _diskColor1 = Color.LightBlue
                    _diskColor2 = Color.Blue
                    _diskColor3 = Color.DarkBlue

                Case PieChartColors.Green
                    _diskColor1 = Color.LightGreen
                    _diskColor2 = Color.Lime
                    _diskColor3 = Color.DarkGreen

                Case PieChartColors.Red
                    _diskColor1 = Color.LightCoral
                    _diskColor2 = Color.Red
                    _diskColor3 = Color.DarkRed

                Case PieChartColors.Gray
                    _diskColor1 = Color.Silver
                    _diskColor2 = Color.DimGray
                    _diskColor3 = Color.Black

                Case PieChartColors.White
                    _diskColor1 = Color.White
                    _diskColor2 = Color.Silver
                    _diskColor3 = Color.Gray

            End Select

            If _autoRefreshChart Then Refresh()
        End Set

        Get
            Return _presetDiskColor
        End Get
    End Property
    ''' <summary> Some presets for colors </summary>
    ''' <value>PieChartColors</value>
    ''' <returns>PieChartColors</returns>
    <Category("Style")>
    <Description("Allow to set colors for disk by selecting preset")>
    <Browsable(True)>
    Public Property PresetSegmentColor As PieChartColors
        Set(ByVal value As PieChartColors)
            _presetSegmentColor = value

            ' The same rules as PresetDiskColor apply here, to the segment colours.
            Select Case _presetSegmentColor
                Case PieChartColors.Blue
                    _segmentColor1 = Color.LightBlue
                    _segmentColor2 = Color.Blue
                    _segmentColor3 = Color.DarkBlue

                Case PieChartColors.Green
                    _segmentColor1 = Color.LightGreen
                    _segmentColor2 = Color.Lime
                    _segmentColor3 = Color.DarkGreen

                Case PieChartColors.Red
                    _segmentColor1 = Color.LightCoral
                    _segmentColor2 = Color.Red
                    _segmentColor3 = Color.DarkRed

                Case PieChartColors.Gray
                    _segmentColor1 = Color.Silver
                    _segmentColor2 = Color.DimGray
                    _segmentColor3 = Color.Black

                Case PieChartColors.White
                    _segmentColor1 = Color.White
                    _segmentColor2 = Color.Silver
                    _segmentColor3 = Color.Gray

            End Select

            If _autoRefreshChart Then Refresh()
        End Set

        Get
            Return _presetSegmentColor
        End Get
    End Property
    ''' <summary> Segment value, count in percent </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    <Category("Style")>
    <Description("Procent value for segment")>
    <Browsable(True)>
    Public Property Segment() As Integer
        Set(ByVal value As Integer)
            ' There is no range check; the value goes straight into the sweep angle in Refresh.
            _segment = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _segment
        End Get
    End Property
    ''' <summary> Light color to draw segment of pie (3d) </summary>
    ''' <value>System.Color</value>
    ''' <returns>System.Color</returns>
    <Category("Style")>
    <Description("The lightest color for segment")>
    <Browsable(True)>
    Public Property SegmentColor1() As Color
        Set(ByVal value As Color)
            _segmentColor1 = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _segmentColor1
        End Get
    End Property
    ''' <summary> Middle color to draw segment of pie (3d) </summary>
    ''' <value>System.Color</value>
    ''' <returns>System.Color</returns>
    <Category("Style")>
    <Description("The middle color for segment")>
    <Browsable(True)>
    Public Property SegmentColor2() As Color
        Set(ByVal value As Color)
            _segmentColor2 = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _segmentColor2
        End Get
    End Property
    ''' <summary> Dark color to draw segment of pie (3d) </summary>
    ''' <value>System.Color</value>
    ''' <returns>System.Color</returns>
    <Category("Style")>
    <Description("The darkest color for segment")>
    <Browsable(True)>
    Public Property SegmentColor3() As Color
        Set(ByVal value As Color)
            _segmentColor3 = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _segmentColor3
        End Get
    End Property
    ''' <summary> Draws shadow under pie </summary>
    ''' <value>True/False</value>
    ''' <returns>True/False</returns>
    <Category("Style")>
    <Description("Draws shadow for disk")>
    <Browsable(True)>
    Public Property Shadow() As Boolean
        Set(ByVal value As Boolean)
            _shadow = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _shadow
        End Get
    End Property
    ''' <summary> Define the smoothing quality for drawing </summary>
    ''' <value>Smoothingmode</value>
    ''' <returns>Smoothingmode</returns>
    <Category("Style")>
    <Description("Allow to set rendering quality")>
    <Browsable(True)>
    Public Property SmoothingMode() As Drawing2D.SmoothingMode
        Set(ByVal value As Drawing2D.SmoothingMode)
            _smoothingMode = value
            If _autoRefreshChart Then Refresh()
        End Set
        Get
            Return _smoothingMode
        End Get
    End Property
    ''' <summary> String for "Total" </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    Public Property Total() As String
        Get
            Return totalCaption
        End Get
        Set(ByVal value As String)
            totalCaption = value
            lblTotal.Text = value
        End Set
    End Property
#End Region

#Region "   Protected methods / routines"

    ''' <summary> Refresh drawing of chart </summary>
    Public Overrides Sub Refresh()
        ' This override never calls MyBase.Refresh; the redraw comes from assigning the new
        ' background image.
        Dim diskWidth As Integer = picChart.Width
        Dim diskHeight As Integer = picChart.Height


        ' Check to see if the size can support a graph image
        If diskWidth = 0 Or diskHeight = 0 Then Exit Sub

        '  Our chart dimension values
        Dim shadowLeftDelta As Integer = 0
        Dim shadowTopDelta = 0
        Dim shadowWidth As Integer = diskWidth - 5 - shadowLeftDelta
        ' "/" is floating division, and the Double result is narrowed to Integer with
        ' round-half-to-even. For a 410 x 160 picture box this gives 160 - 32 = 128 high, and the
        ' line above gives 410 - 5 = 405 wide.
        Dim shadowHeight As Integer = diskHeight - diskHeight / 5 - shadowTopDelta

        If _shadow Then
            ' The shadow margin is taken from the width, not the height, so a wide control also
            ' flattens the disk. At 410 wide, 128 - 20.5 = 107.5 is stored as 108, and the left
            ' margin of 20.5 becomes 20, which leaves 365 for the width.
            shadowHeight = shadowHeight - diskWidth / 20
            shadowLeftDelta = diskWidth / 20
            shadowWidth = shadowWidth - shadowLeftDelta * 2
        End If

        ' Create a new bitmap for the chart
        Dim picBmp As New Bitmap(diskWidth, diskHeight)

        ' Begin building the image
        Using g As Graphics = Graphics.FromImage(picBmp)
            ' assign rendering quality
            g.SmoothingMode = _smoothingMode

            ' show 3d-shadow?
            If (_shadow) Then
                Dim barShadowUnderRect As New Rectangle(shadowLeftDelta / 2, shadowTopDelta, diskWidth, diskHeight)
                ' create path to make gradiantOnShadow's rectangle color
                Dim barShadowUnderPath As New Drawing2D.GraphicsPath
                ' The path is lifted 5 px and narrowed by the shadow margin compared with the
                ' rectangle that is filled below.
                barShadowUnderPath.AddEllipse(CSng(shadowLeftDelta / 2), shadowTopDelta - 5, diskWidth - shadowLeftDelta, diskHeight)
                ' set gamma for shadow

                Dim gammaCircleBrush As New System.Drawing.Drawing2D.PathGradientBrush(barShadowUnderPath)
                gammaCircleBrush.CenterColor = Color.Black
                ' The rim colour has alpha 0, so the shadow fades from black at the centre to
                ' nothing at its edge.
                Dim colors() As Color = {Color.FromArgb(0, 255, 255, 255)}
                gammaCircleBrush.SurroundColors = colors
                g.FillEllipse(gammaCircleBrush, barShadowUnderRect)
                gammaCircleBrush.Dispose()
                barShadowUnderPath.Dispose()
            End If

            '  dra dark-color disk if percent lower 50
            '  (it's not viewable)
            If (_segment < 50) Then
                Dim barFrontRect As New Rectangle(shadowLeftDelta, shadowTopDelta + diskHeight / 7, shadowWidth, shadowHeight)
                ' построим градиент
                Dim gFrontBrush As New Drawing2D.LinearGradientBrush(barFrontRect, _diskColor2, _diskColor3, -_lightAngle)
                ' The band starts at the upper ellipse's horizontal midline and is one disk
                ' thickness high, so it joins the midline of the lower ellipse and the side has no
                ' gap.
                Dim barFrontSideRect As New Rectangle(shadowLeftDelta, (shadowTopDelta + shadowHeight / 2), shadowWidth, shadowTopDelta + diskHeight / 7)
                g.FillRectangle(gFrontBrush, barFrontSideRect)
                g.FillEllipse(gFrontBrush, barFrontRect)
                gFrontBrush.Dispose()
            End If

            'draw segment color
            Dim gSegmentRect As New Rectangle(shadowLeftDelta, shadowTopDelta + diskHeight / 7, shadowWidth, shadowHeight)
            Dim gSegmentBrush As New Drawing2D.LinearGradientBrush(gSegmentRect, _segmentColor2, _segmentColor3, -_lightAngle)
            Dim barSegmentSideRect As New Rectangle(shadowLeftDelta, (shadowTopDelta + shadowHeight / 2), shadowWidth, shadowTopDelta + diskHeight / 7)
            Dim GPath As New Drawing2D.GraphicsPath
            ' Angles are in degrees, measured clockwise from the 3 o'clock point because y grows
            ' downward, so 30 percent sweeps 108 degrees. This arc lies on the lower ellipse,
            ' which is shifted down by diskHeight / 7 (23 px at 160 high); that shift is the
            ' disk's thickness.
            GPath.AddArc(New RectangleF(shadowLeftDelta, shadowTopDelta + diskHeight / 7, shadowWidth, shadowHeight), 0, CSng(_segment * 360 / 100))
            ' Running back along the upper ellipse with the sweep reversed closes the path into
            ' the side wall of the slice between the two rims. Segment is not clamped anywhere, so
            ' values outside 0..100 reach the sweep unchanged.
            GPath.AddArc(New RectangleF(shadowLeftDelta, shadowTopDelta, shadowWidth, shadowHeight), CSng(_segment * 360 / 100), CSng(-_segment * 360 / 100))
            g.FillPath(gSegmentBrush, GPath)
            ' Below 50 the front band comes from the disk body drawn earlier. At exactly 50
            ' neither rectangle is drawn, and only the path covers the side.
            If (_segment > 50) Then
                g.FillRectangle(gSegmentBrush, barSegmentSideRect)
            End If
            gSegmentBrush.Dispose()
            GPath.Dispose()

            'draw light color
            Dim gLightRect As New Rectangle(shadowLeftDelta, shadowTopDelta, shadowWidth, shadowHeight)
            Dim gLightBrush As New Drawing2D.LinearGradientBrush(gLightRect, _diskColor1, _diskColor2, _lightAngle)
            ' The top face must be painted after the sides so it hides their upper halves, and the
            ' segment's top face must come after it to lie on top.
            g.FillEllipse(gLightBrush, gLightRect)
            gLightBrush.Dispose()

            ' draw segment light
            Dim gSegmentLightRect As New Rectangle(shadowLeftDelta, shadowTopDelta, shadowWidth, shadowHeight)
            Dim gSegmentLightBrush As New Drawing2D.LinearGradientBrush(gLightRect, _segmentColor1, _segmentColor2,
                                                                        _lightAngle)
            ' The slice uses the same start angle and sweep as the side path, so its top lines up
            ' with its wall.
            g.FillPie(gSegmentLightBrush, gSegmentLightRect, 0, CSng(_segment * 360 / 100))
            gSegmentLightBrush.Dispose()

            ' In any case, show bg to control
            Dim loOldImage = picChart.BackgroundImage
            picChart.BackgroundImage = picBmp
            loOldImage?.Dispose()
            ' The bitmap is exactly the size of the picture box, so centring it does no scaling.
            picChart.BackgroundImageLayout = ImageLayout.Center
        End Using
    End Sub
#End Region

#Region "   Public methods"
    ''' <summary> Allow to change the size of control </summary>
    ''' <param name="toSize">Desired size</param>
    Public Sub SetNewSize(ByVal toSize As Size)
        ' Setting Size raises Resize, which redraws the chart.
        Me.Size = toSize
    End Sub
#End Region


End Class
