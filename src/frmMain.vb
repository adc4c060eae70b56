' Main window of a chord-diagram editor: it holds CurrentChord, draws it into picChart and turns
' clicks, buttons and menu commands into edits of that chord. ShowChord gets the grid from
' ChartGrid and draws, in order, the name, fret numbers, each stacked decoration through
' DrawDecoration, the barres and the string texts. Every change redraws it, and SaveGraphic reuses
' it on an off-screen PictureBox to export. Favourites live in SavedChord, kept in step with
' lstFavorites with slot 0 unused, and are copied in and out through Chord.Export and Import. The
' toolbox boxes set CurrDecorationName and CurrDecorationColor, which the next left click on the
' grid applies.
Imports System.Drawing.Drawing2D

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ' ************************************************************************************************
    '   Global Objects and Variables Used In This File
    ' ************************************************************************************************


    Public CurrentChord As Chord

    Private CurrDecorationName As String 'Name of the type of decoration currently selected

    Private CurrDecorationColor As System.Drawing.Color 'Current decoration color

    ''' <summary>
    ''' The width the window is held at. Resize and ResizeEnd set Me.Width back to it, so dragging
    ''' can change only the height, and cmdDecorate_Click switches it between MinWidth and MaxWidth.
    ''' </summary>
    Private CurrentWidth As Integer
    ''' <summary>
    ''' Taken from the form's MinimumSize and MaximumSize in frmMain_Load; the narrow width hides
    ''' the toolbox and the wide one shows it.
    ''' </summary>
    Private MinWidth As Integer
    Private MaxWidth As Integer

    ''' <summary>
    ''' cmdColor's BackColor always shows the current decoration colour, ColorDialog1 picks a new
    ''' one, and lblRootNote is shown only while the toolbox is open with a root colour other than
    ''' black.
    ''' </summary>
    Friend WithEvents cmdColor As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents lblRootNote As System.Windows.Forms.Label

    ''' <summary>
    ''' The favourites. Slot 0 is unused, so the favourite at lstFavorites index n is SavedChord(n + 1).
    ''' </summary>
    Public SavedChord() As Chord
    Public OptionsChord As Chord 'The copy of CurrentChord that frmOptions previews and changes
    ''' <summary>
    ''' The user's shorthand chord names, each followed by vbCrLf, for ChordAnalyzer.ChordNameLoad.
    ''' Empty text keeps the default names.
    ''' </summary>
    Public ChordDefinition As String = ""


    ' ************************************************************************************************
    '   Module To Draw The Decorations
    ' ************************************************************************************************

    Public Sub DrawDecoration(ByRef myChart As Graphics, ByVal DrawColor As Color, ByVal LStringPX As Integer, ByVal VertPX As Integer, ByVal FretSpacing As Integer, ByVal Decoration As String, ByVal ThisNoteName As String)

        ' Draws every shape whose code appears anywhere in Decoration, matched without regard to
        ' case, centred on (LStringPX, VertPX) and sized from FretSpacing, which ShowChord passes
        ' as the fret height H1. A string holding several codes draws all of them in a fixed order
        ' (circles, squares, diamonds, stars, the X, then the free text), so later shapes cover
        ' earlier ones. A string with no known code draws nothing.
        Dim I As Integer
        Dim myPen As Pen
        Dim myBrush As SolidBrush
        Dim myBrush2 As SolidBrush
        Dim myFont As Font
        Dim strFormat As New StringFormat
        Dim myScaleAdjust As Double

        ' Two brushes of the same colour: myBrush paints the text decorations and myBrush2 the
        ' filled shapes. The pen, both brushes and strFormat are disposed at the end of the call.
        myBrush = New SolidBrush(DrawColor)
        myBrush2 = New SolidBrush(DrawColor)
        myPen = New Pen(DrawColor)
        myPen.Width = 1

        ' These ten points are the corners of the star and are reused by every star case; the
        ' names do not describe the shapes.
        Dim CirclePoint1, CirclePoint2, CirclePoint3, CirclePoint4 As New Point

        Dim ngonPoint1, ngonPoint2, ngonPoint3, ngonPoint4, ngonPoint5, ngonPoint6 As New Point

        ' *****************
        '  Diamond/Rhombus
        ' *****************
        Dim DiamondPoint1, DiamondPoint2 As New Point
        Dim DiamondPoint3, DiamondPoint4 As New Point


        ' **********************************************************
        '     **  DRAW  CIRCULAR DECORATION   **
        ' **********************************************************
        If InStr(Decoration, "CL1", CompareMethod.Text) > 0 Then
            ' Draw Large Dot
            I = CInt(FretSpacing * 0.8)
            ' Suffix 1 fills, 2 draws a solid outline and 3 a dotted one. Example: FretSpacing 40
            ' gives I = 32, so the box starts 16 pixels left of and above the centre and the dot
            ' spans 80% of the fret height.
            myChart.FillEllipse(myBrush2, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If

        ' The large outline uses the same 0.8 box as the large dot, so a CL1 and a CL2 in one
        ' string line up exactly.
        If InStr(Decoration, "CL2", CompareMethod.Text) > 0 Then
            ' Draw Large Circle
            I = CInt(FretSpacing * 0.8)
            myChart.DrawEllipse(myPen, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If
        If InStr(Decoration, "CL3", CompareMethod.Text) > 0 Then
            ' Draw Large Circle (Dotted)
            myPen.DashStyle = Drawing2D.DashStyle.Dot
            I = CInt(FretSpacing * 0.8)
            myChart.DrawEllipse(myPen, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If

        ' Small circles are 0.65 of the fret height: FretSpacing 40 gives CInt(26) = 26, so the
        ' box starts 13 pixels from the centre.
        If InStr(Decoration, "CS1", CompareMethod.Text) > 0 Then
            ' Draw Small Dot
            I = CInt(FretSpacing * 0.65)
            myChart.FillEllipse(myBrush2, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If
        If InStr(Decoration, "CS2", CompareMethod.Text) > 0 Then
            ' Draw Small Circle
            I = CInt(FretSpacing * 0.65)
            myChart.DrawEllipse(myPen, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If
        If InStr(Decoration, "CS3", CompareMethod.Text) > 0 Then
            ' Draw Small Circle (Dotted)
            myPen.DashStyle = Drawing2D.DashStyle.Dot
            I = CInt(FretSpacing * 0.65)
            myChart.DrawEllipse(myPen, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If


        ' **********************************************************
        '    **  DRAW SQUARE/RECTANGULAR DECORATION   **
        ' **********************************************************
        If InStr(Decoration, "SL1", CompareMethod.Text) > 0 Then
            ' Draw Large Square
            I = CInt(FretSpacing * 0.7)
            ' Large squares take 0.7 of the fret height and small ones 0.4; FretSpacing 40 gives
            ' sides of 28 and 16. I \ 2 rounds down, so an odd side such as 21 starts 10 pixels
            ' before the centre and ends 11 past it.
            myChart.FillRectangle(myBrush2, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If
        If InStr(Decoration, "SL2", CompareMethod.Text) > 0 Then
            ' Draw Large Rectangle
            I = CInt(FretSpacing * 0.7)
            myChart.DrawRectangle(myPen, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If
        If InStr(Decoration, "SL3", CompareMethod.Text) > 0 Then
            ' Draw Large Rectangle (Dotted)
            myPen.DashStyle = Drawing2D.DashStyle.Dot
            I = CInt(FretSpacing * 0.7)
            myChart.DrawRectangle(myPen, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If


        ' At FretSpacing 30 the small square is CInt(12) = 12 pixels a side, the smallest of all
        ' the shapes at any given fret height.
        If InStr(Decoration, "SS1", CompareMethod.Text) > 0 Then
            ' Draw Small Square
            I = CInt(FretSpacing * 0.4)
            myChart.FillRectangle(myBrush2, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If
        If InStr(Decoration, "SS2", CompareMethod.Text) > 0 Then
            ' Draw Small Rectangle
            I = CInt(FretSpacing * 0.4)
            myChart.DrawRectangle(myPen, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If
        If InStr(Decoration, "SS3", CompareMethod.Text) > 0 Then
            ' Draw Small Rectangle (Dotted)
            myPen.DashStyle = Drawing2D.DashStyle.Dot
            I = CInt(FretSpacing * 0.4)
            myChart.DrawRectangle(myPen, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If


        ' ***************************************************************
        '    **  DRAW DIAMOND/RHOMBUS DECORATION   **
        ' ***************************************************************
        If InStr(Decoration, "DL1", CompareMethod.Text) > 0 Then
            ' Draw Large Diamond
            I = CInt(FretSpacing * 0.8)
            ' The four corners go top, right, bottom, left, each I \ 2 from the centre, so the
            ' diamond is as wide as it is tall. FretSpacing 40 puts the large corners 16 pixels
            ' out (0.8) and the small ones 12 pixels out (0.6).
            DiamondPoint1 = New Point(LStringPX, VertPX - I \ 2)
            DiamondPoint2 = New Point(LStringPX + I \ 2, VertPX)
            DiamondPoint3 = New Point(LStringPX, VertPX + I \ 2)
            DiamondPoint4 = New Point(LStringPX - I \ 2, VertPX)
            Dim DiamondPoints() As Point = {DiamondPoint1, DiamondPoint2, DiamondPoint3, DiamondPoint4}
            myChart.FillPolygon(myBrush2, DiamondPoints, FillMode.Winding)
        End If
        If InStr(Decoration, "DL2", CompareMethod.Text) > 0 Then
            ' Draw Large Diamond Outline
            I = CInt(FretSpacing * 0.8)
            DiamondPoint1 = New Point(LStringPX, VertPX - I \ 2)
            DiamondPoint2 = New Point(LStringPX + I \ 2, VertPX)
            DiamondPoint3 = New Point(LStringPX, VertPX + I \ 2)
            DiamondPoint4 = New Point(LStringPX - I \ 2, VertPX)
            Dim DiamondPoints() As Point = {DiamondPoint1, DiamondPoint2, DiamondPoint3, DiamondPoint4}
            myChart.DrawPolygon(myPen, DiamondPoints)
        End If
        If InStr(Decoration, "DL3", CompareMethod.Text) > 0 Then
            ' Draw Large Diamond Outline (dotted)
            myPen.DashStyle = Drawing2D.DashStyle.Dot
            I = CInt(FretSpacing * 0.8)
            DiamondPoint1 = New Point(LStringPX, VertPX - I \ 2)
            DiamondPoint2 = New Point(LStringPX + I \ 2, VertPX)
            DiamondPoint3 = New Point(LStringPX, VertPX + I \ 2)
            DiamondPoint4 = New Point(LStringPX - I \ 2, VertPX)
            Dim DiamondPoints() As Point = {DiamondPoint1, DiamondPoint2, DiamondPoint3, DiamondPoint4}
            myChart.DrawPolygon(myPen, DiamondPoints)
        End If


        If InStr(Decoration, "DS1", CompareMethod.Text) > 0 Then
            ' Draw Small Diamond
            I = CInt(FretSpacing * 0.6)
            DiamondPoint1 = New Point(LStringPX, VertPX - I \ 2)
            DiamondPoint2 = New Point(LStringPX + I \ 2, VertPX)
            DiamondPoint3 = New Point(LStringPX, VertPX + I \ 2)
            DiamondPoint4 = New Point(LStringPX - I \ 2, VertPX)
            Dim DiamondPoints() As Point = {DiamondPoint1, DiamondPoint2, DiamondPoint3, DiamondPoint4}
            myChart.FillPolygon(myBrush2, DiamondPoints, FillMode.Winding)
        End If
        If InStr(Decoration, "DS2", CompareMethod.Text) > 0 Then
            ' Draw Small Diamond Outline
            I = CInt(FretSpacing * 0.6)
            DiamondPoint1 = New Point(LStringPX, VertPX - I \ 2)
            DiamondPoint2 = New Point(LStringPX + I \ 2, VertPX)
            DiamondPoint3 = New Point(LStringPX, VertPX + I \ 2)
            DiamondPoint4 = New Point(LStringPX - I \ 2, VertPX)
            Dim DiamondPoints() As Point = {DiamondPoint1, DiamondPoint2, DiamondPoint3, DiamondPoint4}
            myChart.DrawPolygon(myPen, DiamondPoints)
        End If
        If InStr(Decoration, "DS3", CompareMethod.Text) > 0 Then
            ' Draw Small Diamond Outline (dotted)
            myPen.DashStyle = Drawing2D.DashStyle.Dot
            I = CInt(FretSpacing * 0.6)
            DiamondPoint1 = New Point(LStringPX, VertPX - I \ 2)
            DiamondPoint2 = New Point(LStringPX + I \ 2, VertPX)
            DiamondPoint3 = New Point(LStringPX, VertPX + I \ 2)
            DiamondPoint4 = New Point(LStringPX - I \ 2, VertPX)
            Dim DiamondPoints() As Point = {DiamondPoint1, DiamondPoint2, DiamondPoint3, DiamondPoint4}
            myChart.DrawPolygon(myPen, DiamondPoints)
        End If


        ' ************************************************************************************************
        '    **  DRAW STAR DECORATIONS - Calculate points then draw it   **
        ' ************************************************************************************************
        If InStr(Decoration, "StL1", CompareMethod.Text) > 0 Then
            ' Draw 5 Point Star
            myScaleAdjust = FretSpacing / 100 * 0.8
            ' The star comes from a fixed template in hundredths that starts at the top tip and
            ' runs clockwise on screen, alternating outer tips and inner corners. myScaleAdjust
            ' turns template units into pixels. Example: FretSpacing 50 gives 0.4, so the top tip
            ' lands 18.8, rounded to 19, pixels above the centre when the Double is converted for
            ' Point. The template spans 98 units, so a large star is about 0.78 of FretSpacing
            ' wide.
            CirclePoint1 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (-47 * myScaleAdjust))
            CirclePoint2 = New Point(LStringPX + (12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint3 = New Point(LStringPX + (49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint4 = New Point(LStringPX + (19 * myScaleAdjust), VertPX + (11 * myScaleAdjust))

            ngonPoint1 = New Point(LStringPX + (31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint2 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (25 * myScaleAdjust))
            ngonPoint3 = New Point(LStringPX + (-31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint4 = New Point(LStringPX + (-18 * myScaleAdjust), VertPX + (11 * myScaleAdjust))
            ngonPoint5 = New Point(LStringPX + (-49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            ngonPoint6 = New Point(LStringPX + (-12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            ' The array order is the order around the outline; swapping two entries would make the
            ' polygon cross itself.
            Dim StarPoints() As Point = {CirclePoint1, CirclePoint2, CirclePoint3, CirclePoint4, ngonPoint1, ngonPoint2, ngonPoint3, ngonPoint4, ngonPoint5, ngonPoint6}
            myChart.FillPolygon(myBrush2, StarPoints, FillMode.Winding)
        End If
        If InStr(Decoration, "StL2", CompareMethod.Text) > 0 Then
            ' Draw 5 Point Star Outline
            myScaleAdjust = FretSpacing / 100 * 0.8
            CirclePoint1 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (-47 * myScaleAdjust))
            CirclePoint2 = New Point(LStringPX + (12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint3 = New Point(LStringPX + (49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint4 = New Point(LStringPX + (19 * myScaleAdjust), VertPX + (11 * myScaleAdjust))

            ngonPoint1 = New Point(LStringPX + (31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint2 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (25 * myScaleAdjust))
            ngonPoint3 = New Point(LStringPX + (-31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint4 = New Point(LStringPX + (-18 * myScaleAdjust), VertPX + (11 * myScaleAdjust))
            ngonPoint5 = New Point(LStringPX + (-49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            ngonPoint6 = New Point(LStringPX + (-12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            Dim StarPoints() As Point = {CirclePoint1, CirclePoint2, CirclePoint3, CirclePoint4, ngonPoint1, ngonPoint2, ngonPoint3, ngonPoint4, ngonPoint5, ngonPoint6}
            myChart.DrawPolygon(myPen, StarPoints)
        End If
        If InStr(Decoration, "StL3", CompareMethod.Text) > 0 Then
            ' Draw 5 Point Star Outline (dotted)
            myPen.DashStyle = Drawing2D.DashStyle.Dot
            myScaleAdjust = FretSpacing / 100 * 0.8
            CirclePoint1 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (-47 * myScaleAdjust))
            CirclePoint2 = New Point(LStringPX + (12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint3 = New Point(LStringPX + (49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint4 = New Point(LStringPX + (19 * myScaleAdjust), VertPX + (11 * myScaleAdjust))

            ngonPoint1 = New Point(LStringPX + (31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint2 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (25 * myScaleAdjust))
            ngonPoint3 = New Point(LStringPX + (-31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint4 = New Point(LStringPX + (-18 * myScaleAdjust), VertPX + (11 * myScaleAdjust))
            ngonPoint5 = New Point(LStringPX + (-49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            ngonPoint6 = New Point(LStringPX + (-12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            Dim StarPoints() As Point = {CirclePoint1, CirclePoint2, CirclePoint3, CirclePoint4, ngonPoint1, ngonPoint2, ngonPoint3, ngonPoint4, ngonPoint5, ngonPoint6}
            myChart.DrawPolygon(myPen, StarPoints)
        End If


        ' Small stars scale the same template by 0.6 instead of 0.8: FretSpacing 50 gives 0.3,
        ' putting the top tip 14 pixels above the centre.
        If InStr(Decoration, "StS1", CompareMethod.Text) > 0 Then
            ' Draw 5 Point Star (Small)
            myScaleAdjust = FretSpacing / 100 * 0.6
            CirclePoint1 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (-47 * myScaleAdjust))
            CirclePoint2 = New Point(LStringPX + (12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint3 = New Point(LStringPX + (49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint4 = New Point(LStringPX + (19 * myScaleAdjust), VertPX + (11 * myScaleAdjust))

            ngonPoint1 = New Point(LStringPX + (31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint2 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (25 * myScaleAdjust))
            ngonPoint3 = New Point(LStringPX + (-31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint4 = New Point(LStringPX + (-18 * myScaleAdjust), VertPX + (11 * myScaleAdjust))
            ngonPoint5 = New Point(LStringPX + (-49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            ngonPoint6 = New Point(LStringPX + (-12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            Dim StarPoints() As Point = {CirclePoint1, CirclePoint2, CirclePoint3, CirclePoint4, ngonPoint1, ngonPoint2, ngonPoint3, ngonPoint4, ngonPoint5, ngonPoint6}
            myChart.FillPolygon(myBrush2, StarPoints, FillMode.Winding)
        End If
        If InStr(Decoration, "StS2", CompareMethod.Text) > 0 Then
            ' Draw 5 Point Star Outline (Small)
            myScaleAdjust = FretSpacing / 100 * 0.6
            CirclePoint1 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (-47 * myScaleAdjust))
            CirclePoint2 = New Point(LStringPX + (12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint3 = New Point(LStringPX + (49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint4 = New Point(LStringPX + (19 * myScaleAdjust), VertPX + (11 * myScaleAdjust))

            ngonPoint1 = New Point(LStringPX + (31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint2 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (25 * myScaleAdjust))
            ngonPoint3 = New Point(LStringPX + (-31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint4 = New Point(LStringPX + (-18 * myScaleAdjust), VertPX + (11 * myScaleAdjust))
            ngonPoint5 = New Point(LStringPX + (-49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            ngonPoint6 = New Point(LStringPX + (-12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            Dim StarPoints() As Point = {CirclePoint1, CirclePoint2, CirclePoint3, CirclePoint4, ngonPoint1, ngonPoint2, ngonPoint3, ngonPoint4, ngonPoint5, ngonPoint6}
            myChart.DrawPolygon(myPen, StarPoints)
        End If
        If InStr(Decoration, "StS3", CompareMethod.Text) > 0 Then
            ' Draw 5 Point Star Outline (Small, dotted)
            myPen.DashStyle = Drawing2D.DashStyle.Dot
            myScaleAdjust = FretSpacing / 100 * 0.6
            CirclePoint1 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (-47 * myScaleAdjust))
            CirclePoint2 = New Point(LStringPX + (12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint3 = New Point(LStringPX + (49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            CirclePoint4 = New Point(LStringPX + (19 * myScaleAdjust), VertPX + (11 * myScaleAdjust))

            ngonPoint1 = New Point(LStringPX + (31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint2 = New Point(LStringPX + (0 * myScaleAdjust), VertPX + (25 * myScaleAdjust))
            ngonPoint3 = New Point(LStringPX + (-31 * myScaleAdjust), VertPX + (47 * myScaleAdjust))
            ngonPoint4 = New Point(LStringPX + (-18 * myScaleAdjust), VertPX + (11 * myScaleAdjust))
            ngonPoint5 = New Point(LStringPX + (-49 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            ngonPoint6 = New Point(LStringPX + (-12 * myScaleAdjust), VertPX + (-11 * myScaleAdjust))
            Dim StarPoints() As Point = {CirclePoint1, CirclePoint2, CirclePoint3, CirclePoint4, ngonPoint1, ngonPoint2, ngonPoint3, ngonPoint4, ngonPoint5, ngonPoint6}
            myChart.DrawPolygon(myPen, StarPoints)
        End If


        ' ***************************************************************
        '     **  DRAW LETTER CHAR ONTO DECORATION   **
        ' ***************************************************************
        If InStr(Decoration, "MuteX", CompareMethod.Text) > 0 Then
            ' Draw "X" - Using The Current Font Size and Name
            Dim fontSize As Single = CSng(Int(FretSpacing * 0.6))
            ' The X uses the chart font's family at 0.6 of the fret height, truncated (FretSpacing
            ' 40 gives 24). The format centres it both ways, so (LStringPX, VertPX) is the middle
            ' of the letter, and the font is disposed straight after.
            myFont = New Font(My.Settings.ChordFont.Name, fontSize, FontStyle.Regular)

            strFormat.Alignment = StringAlignment.Center
            strFormat.LineAlignment = StringAlignment.Center
            myChart.DrawString("X", myFont, myBrush, LStringPX, VertPX, strFormat)
            myFont.Dispose()
        End If


        ' Draws ThisNoteName, which ShowChord fills with the stacked text or, when that is empty,
        ' the calculated note. The font is 0.4 of the fret height, so FretSpacing 40 gives 16.
        If InStr(Decoration, "FreeText", CompareMethod.Text) > 0 Then
            Dim fontSize As Single = CSng(Int(FretSpacing * 0.4))
            myFont = New Font(My.Settings.ChordFont.Name, fontSize, FontStyle.Regular)

            strFormat.Alignment = StringAlignment.Center
            strFormat.LineAlignment = StringAlignment.Center
            ' Moved down by 8% of the font's line height; for a 20-pixel line that is 1.6 pixels.
            myChart.DrawString(ThisNoteName, myFont, myBrush, LStringPX, VertPX + (myFont.Height * 0.08), strFormat)
            myFont.Dispose()
        End If
        ' Every drawing object created at the top is released here, whichever codes were drawn.
        myPen.Dispose() : myBrush.Dispose() : myBrush2.Dispose() : strFormat.Dispose()

    End Sub

    ' ************************************************************************************************
    '   Set Status Texts On StatusBar
    ' ************************************************************************************************
    Private Sub SetCurrentStatus()
        ' The first status panel names the chord-name mode and the second the string-text mode,
        ' both read from CurrentChord's session flags. ShowChord calls this only after drawing
        ' picChart, so previews drawn in other boxes leave the status bar alone.
        If CurrentChord.IsChord Then
            If CurrentChord.SessionCalcChord Then
                SStrip.Items(0).Text = "Auto Chord Names"
            Else
                SStrip.Items(0).Text = "Manual Chord Names"
            End If
        Else
            SStrip.Items(0).Text = "Scale Mode"
        End If

        If CurrentChord.SessionShowNotes Then
            SStrip.Items(1).Text = "Auto String Notes"
        Else
            SStrip.Items(1).Text = "Manual String Text"
        End If
    End Sub

    ' ************************************************************************************************
    '   Start Up
    ' ************************************************************************************************
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window opens with the toolbox hidden, at the designer's minimum width.
        MinWidth = Me.MinimumSize.Width
        MaxWidth = Me.MaximumSize.Width
        CurrentWidth = MinWidth
        Me.Width = CurrentWidth
        ' Fills ChordDefinition before any chord is set up, so the user's names are already in
        ' place for the first drawing.
        ReadChordDefinitions()
        ' CurrentChord must exist before ChordFromSettings calls SetupAndClear on it. The session
        ' flags start from the saved options, and Clear and Options set them from those options
        ' again.
        CurrentChord = New Chord
        ChordFromSettings(False)
        CurrentChord.SessionCalcChord = My.Settings.CalculateChord
        CurrentChord.SessionShowNotes = My.Settings.ShowNotes
        ' Leaves only the unused slot 0, so UBound is 0 with no favourites and AddFavorite's first
        ' ReDim creates slot 1.
        ReDim SavedChord(0)
        ' The large dot is the starting decoration, with whatever colour is stored for it.
        SetDecoration(Me.picCL1)
        ShowTuning()
        ' ShowChord draws into picChart.Image through Graphics.FromImage, so the bitmap is created
        ' first at the box's size.
        ResizePage()
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    ''' <summary>
    ''' Sets CurrentChord up from the saved options. KeepMarks reconfigures it and keeps its marks
    ''' and barres; otherwise it is cleared.
    ''' </summary>
    Private Sub ChordFromSettings(ByVal KeepMarks As Boolean)
        Dim sName, fName As String
        ' Sharps and Flats are option indexes: 0 chooses "#" and "b", and any other value chooses
        ' "+" and "-". These are handed to the chord as its sharp and flat signs.
        If My.Settings.Sharps = 0 Then sName = "#" Else sName = "+"
        If My.Settings.Flats = 0 Then fName = "b" Else fName = "-"
        ' StringCt and FretCt hold combo indexes: 0 is four strings and five frets.
        If KeepMarks Then
            ' Example: StringCt 2 and FretCt 0 give six strings and five frets. DiagramType = 0 is
            ' passed as a Boolean that is True only for the first diagram type.
            CurrentChord.Reconfigure(My.Settings.SelectSharp, sName, fName, My.Settings.StringCt + 4, My.Settings.CurrentTuning, My.Settings.DiagramType = 0, My.Settings.FretCt + 5)
        Else
            CurrentChord.SetupAndClear(My.Settings.SelectSharp, sName, fName, My.Settings.StringCt + 4, My.Settings.CurrentTuning, My.Settings.DiagramType = 0, My.Settings.FretCt + 5)
        End If
    End Sub

    ''' <summary>
    ''' Reads the shorthand names that frmChordDef saved, one a line. WriteLine may end a line with
    ''' LF alone, so each line is given vbCrLf here.
    ''' </summary>
    Public Sub ReadChordDefinitions()
        ' The file sits in the per-user local application-data folder that Windows Forms gives
        ' this application.
        Dim FileName As String = Application.LocalUserAppDataPath & "\ChordDict.dat"
        ' Cleared first, so a deleted file brings back the default names. The lines "m7" and "dim"
        ' become "m7" vbCrLf "dim" vbCrLf, and an empty file gives empty text.
        ChordDefinition = ""
        If IO.File.Exists(FileName) Then
            For Each DefinitionLine As String In IO.File.ReadAllLines(FileName)
                ChordDefinition = ChordDefinition & DefinitionLine & vbCrLf
            Next
        End If
    End Sub

    ''' <summary>
    ''' Greedy conversion: the largest value that still fits is appended again and again. Example:
    ''' 14 takes X and leaves 4, which takes IV, giving "XIV". Zero or a negative number gives an
    ''' empty string because no value fits.
    ''' </summary>
    Public Function NumberToRoman(ByVal Number As Integer) As String
        Dim Values() As Integer = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
        Dim Numerals() As String = {"M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I"}
        Dim Roman As String = ""
        For i As Integer = 0 To Values.Length - 1
            Do While Number >= Values(i)
                Roman = Roman & Numerals(i)
                Number = Number - Values(i)
            Loop
        Next
        Return Roman
    End Function

    ' ************************************************************************************************
    '   Draw The Diagram
    ' ************************************************************************************************
    ''' <summary>
    ''' (Re)creates picChart's image at picChart's current size. ShowChord draws on it.
    ''' </summary>
    Private Sub ResizePage()
        ' The old bitmap is disposed only after the new one is in place, so picChart never holds a
        ' disposed image. The size is read at call time, so this runs after the box has been
        ' resized.
        Dim OldImage As Image = picChart.Image
        ' The bitmap has no alpha channel; ShowChord clears it to white before drawing.
        picChart.Image = New Bitmap(picChart.Width, picChart.Height, Imaging.PixelFormat.Format24bppRgb)
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Draws ThisChord into PicBox.Image with the saved options, on the grid ChartGrid gives, which
    ''' frmOptions.ShowChord uses for its preview too.
    ''' </summary>
    Public Sub ShowChord(ByRef PicBox As PictureBox, ByRef ThisChord As Chord)

        Dim tStyle As StringFormat
        Dim rightaligned As StringFormat
        Dim b, r, t, bo, spc, H1 As Integer
        Dim fs As Integer
        Dim nut As Integer
        Dim nut2 As Integer
        Dim NoteX As Integer
        Dim NoteY As Integer
        Dim StringNo As Long
        Dim NumberSize As Integer
        Dim BarreLeft As Integer
        Dim BarreRight As Integer

        ' codebrush carries the root colour for root-string decorations and root nut texts, and
        ' its colour also decides KeepColor below.
        Dim codebrush As SolidBrush = New SolidBrush(My.Settings.RootColor)
        Dim g As Graphics = Graphics.FromImage(PicBox.Image)

        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' FontSmooting is an option index from 0 to 4 that picks the text rendering hint; any
        ' other value leaves the Graphics default.
        Select Case My.Settings.FontSmooting
            Case 0 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Case 1 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Case 2 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Case 3 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixel
            Case 4 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
        End Select

        ' With the 200x300 example in ChartGrid and a six-string, five-fret chord, b = 39, r =
        ' 174, spc = 27, t = 61, H1 = 36 and bo = 241.
        ChartGrid(PicBox.Size, ThisChord, b, r, t, bo, spc, H1)

        ' Font sizes follow the fret height: H1 36 gives a 25-point name, 21-point nut and string
        ' texts, and 14-point Roman numerals. nut is reused further down as a y position.
        fs = Int(H1 * 0.7)
        nut = Int(H1 * 0.6)
        NumberSize = Int(H1 * 0.4)
        Dim CName As Font = New Font(My.Settings.ChordFont.Name, fs, FontStyle.Bold)
        Dim Fname As Font = New Font(My.Settings.ChordFont.Name, nut, FontStyle.Regular)
        Dim Nfont As Font = New Font(My.Settings.ChordFont.Name, NumberSize, FontStyle.Regular)

        Dim B1 As SolidBrush = New SolidBrush(Color.Black)
        tStyle = New StringFormat
        rightaligned = New System.Drawing.StringFormat
        tStyle.Alignment = StringAlignment.Center
        rightaligned.Alignment = StringAlignment.Far

        g.Clear(Color.White)
        ' One vertical line per string from b to r and one horizontal line per fret line, Frets +
        ' 1 of them. Steps land exactly on r and bo because ChartGrid pulled both onto the grid;
        ' six strings at spc 27 give lines at x = 39, 66, and so on up to 174.
        For FB As Long = b To r Step spc
            g.DrawLine(System.Drawing.Pens.Black, FB, t, FB, bo)
        Next
        For HB As Long = t To bo Step H1
            g.DrawLine(Pens.Black, b, HB, r, HB)
        Next
        'ReDraw the Nut
        g.DrawLine(Pens.Black, b, t + 1, r, t + 1)
        ' The calculated name is written back onto the chord; a manual name is shown as it is.
        If ThisChord.SessionCalcChord Then ThisChord.UserChordName = ThisChord.GetName()
        ' ChordAlignment 0 writes the name from x = 0, 1 centres it on the box and 2 right-aligns
        ' it to the box's right edge; any other value draws no name.
        Select Case My.Settings.ChordAlignment
            Case 0 : g.DrawString(ThisChord.UserChordName, CName, B1, 0, 0)
            Case 1 : g.DrawString(ThisChord.UserChordName, CName, B1, PicBox.Width / 2, 0, tStyle)
            Case 2 : g.DrawString(ThisChord.UserChordName, CName, B1, CInt(PicBox.Width), 0, rightaligned)
        End Select

        ' FretLegend 2 hides fret numbers. Any other value writes TopFret beside the first fret
        ' row, right-aligned spc / 3.5 left of the first string. Roman numerals use the smaller
        ' Nfont.
        If My.Settings.FretLegend <> 2 Then
            If My.Settings.RomanNumerals = True Then
                ' t + H1 / 2 less half the text height centres the number vertically in the first
                ' fret row.
                g.DrawString(NumberToRoman(ThisChord.TopFret), Nfont, B1, b - spc / 3.5, t + H1 / 2 - Nfont.Height / 2, rightaligned)
            Else
                g.DrawString(ThisChord.TopFret, Fname, B1, b - spc / 3.5, t + H1 / 2 - Fname.Height / 2, rightaligned)
            End If
        End If

        ' nut and nut2 now mark the tops of the second and last fret rows, so the loop labels
        ' Frets - 1 rows. With TopFret 3 and five frets, legend 1 shows 3 through 7.
        nut = t + H1
        nut2 = bo - H1
        Dim FretCt As Integer = ThisChord.TopFret
        If My.Settings.FretLegend = 1 Then
            For l As Long = nut To nut2 Step H1
                FretCt = FretCt + 1
                If My.Settings.RomanNumerals = True Then
                    g.DrawString(NumberToRoman(FretCt), Nfont, B1, b - spc / 3.5, l + H1 / 2 - Nfont.Height / 2, rightaligned)
                Else
                    g.DrawString(FretCt, Fname, B1, b - spc / 3.5, l + H1 / 2 - Fname.Height / 2, rightaligned)
                End If
            Next
        End If

        ' Root strings keep their stack colour while the root colour is black, and FreeText always
        ' keeps its own.
        Dim KeepColor As Boolean = (codebrush.Color = Color.Black)

        ' Every marked position on frets 1 to Frets is drawn. Example with the grid above: string
        ' 3, fret 2 gives NoteX = 39 + 54 = 93 and NoteY = 61 + 72 - 18 = 115, the middle of the
        ' second fret space on the third string line.
        For c As Long = 1 To ThisChord.Strings
            For d As Long = 1 To ThisChord.Frets
                If ThisChord.GetFret(c, d) Then
                    NoteY = t + (H1 * d) - H1 / 2
                    NoteX = b + (spc * (c - 1))
                    Dim FingerText As String
                    Dim FingerDecoration As String
                    Dim Rootstring As Boolean = ThisChord.IsRootString(c)
                    ' The stack is drawn from entry 1 up, so later entries paint over earlier
                    ' ones. Every decoration is sized by the fret height H1.
                    For i = 1 To ThisChord.GetStackDepth(CInt(c), CInt(d))
                        FingerDecoration = ThisChord.GetStackName(CInt(c), CInt(d), i)
                        FingerText = ThisChord.GetStackText(CInt(c), CInt(d), i)
                        ' An empty stack text is replaced by the calculated note, so a FreeText
                        ' decoration without text shows the note's name.
                        If (FingerText = "") Then FingerText = ThisChord.CalculateNote(c, d)
                        If Rootstring And Not (KeepColor Or (FingerDecoration = "FreeText")) Then
                            DrawDecoration(g, codebrush.Color, NoteX, NoteY, H1, FingerDecoration, FingerText)
                        Else
                            DrawDecoration(g, ThisChord.GetStackColor(CInt(c), CInt(d), i), NoteX, NoteY, H1, FingerDecoration, FingerText)
                        End If
                    Next
                End If
            Next
        Next

        'Place the Barres
        Dim blackpen As New Pen(Color.Black)
        blackpen.Width = 2
        ' At most two barres are drawn, each only when its HasBarre flag is set. Each sits at the
        ' middle of its fret row, running from the BarreLeft string line to the BarreRight string
        ' line.
        For BarreNo As Integer = 1 To 2
            If (BarreNo = 1 And ThisChord.HasBarre1) Or (BarreNo = 2 And ThisChord.HasBarre2) Then
                NoteY = t + (H1 * ThisChord.BarreFret(BarreNo)) - H1 / 2
                BarreLeft = b + (spc * (ThisChord.BarreLeft(BarreNo) - 1))
                BarreRight = b + (spc * (ThisChord.BarreRight(BarreNo) - 1))
                Dim curvepoints(2) As Point
                curvepoints(0) = New Point(BarreLeft, NoteY)
                ' The middle point is raised by a quarter of the fret height, 9 pixels when H1 is
                ' 36, so style 0 arcs upward at tension 1. Style 1 draws a straight line, and any
                ' other style draws no barre.
                curvepoints(1) = New Point(CInt(BarreLeft + (BarreRight - BarreLeft) / 2), CInt(NoteY - H1 / 4))
                curvepoints(2) = New Point(BarreRight, NoteY)
                Select Case My.Settings.BarreStyle
                    Case 0 : g.DrawCurve(blackpen, curvepoints, 1)
                    Case 1 : g.DrawLine(blackpen, BarreLeft, NoteY, BarreRight, NoteY)
                End Select
            End If
        Next

        ' StringNo counts strings while nc walks their x positions. Each nut text sits 0.9 of a
        ' line above the top line, in the root colour on root strings. The text under the grid is
        ' the string's note when SessionShowNotes is set, and otherwise the chord's default
        ' indexed value for that string.
        StringNo = 0
        For nc As Long = b To r Step spc
            StringNo = StringNo + 1
            If ThisChord.IsRootString(StringNo) Then
                g.DrawString(ThisChord.NutText(StringNo), Fname, codebrush, nc, t - Fname.Height * 0.9, tStyle)
            Else
                g.DrawString(ThisChord.NutText(StringNo), Fname, B1, nc, t - Fname.Height * 0.9, tStyle)
            End If
            If (ThisChord.SessionShowNotes = True) Then
                g.DrawString(ThisChord.StringNote(StringNo), Fname, B1, nc, bo, tStyle)
            Else
                g.DrawString(ThisChord(StringNo), Fname, B1, nc, bo, tStyle)
            End If
        Next
        g.Dispose() : codebrush.Dispose() : B1.Dispose() : tStyle.Dispose() : rightaligned.Dispose()
        CName.Dispose() : Fname.Dispose() : Nfont.Dispose() : blackpen.Dispose()

        ' Setting the image again repaints the box.
        PicBox.Image = PicBox.Image
        ' Only the main chart updates the status bar; previews and exports drawn in other boxes do
        ' not.
        If PicBox Is Me.picChart Then SetCurrentStatus()

    End Sub

    ''' <summary>
    ''' Draws ThisChord GraphicWidth pixels wide, in picChart's proportions, and puts it on the
    ''' clipboard (FileName "Clipboard") or saves it in the format of the file's extension.
    ''' </summary>
    Public Sub SaveGraphic(ByVal ThisChord As Chord, ByVal FileName As String, ByVal GraphicWidth As Integer)
        ' The off-screen box keeps picChart's proportions: GraphicWidth 400 with a 200x300 chart
        ' gives 400x600. ShowChord lays the grid out from that size, so the export is redrawn
        ' larger rather than stretched.
        Dim PicBox As New PictureBox
        PicBox.Size = New Size(GraphicWidth, CInt(GraphicWidth * picChart.Height / picChart.Width))
        PicBox.Image = New Bitmap(PicBox.Width, PicBox.Height, Imaging.PixelFormat.Format24bppRgb)
        ShowChord(PicBox, ThisChord)
        If FileName = "Clipboard" Then
            Clipboard.SetImage(PicBox.Image)
        Else
            ' Written through a FileStream, which reads the path as the other files' paths are read.
            Dim SaveFile As IO.FileStream = IO.File.Create(FileName)
            ' The extension is lowercased, so ".BMP" saves as bitmap. Any other extension,
            ' including ".jpeg" or none at all, gets PNG data under the name given.
            Select Case LCase(IO.Path.GetExtension(FileName))
                Case ".bmp" : PicBox.Image.Save(SaveFile, Imaging.ImageFormat.Bmp)
                Case ".jpg" : PicBox.Image.Save(SaveFile, Imaging.ImageFormat.Jpeg)
                Case Else : PicBox.Image.Save(SaveFile, Imaging.ImageFormat.Png)
            End Select
            SaveFile.Close()
            ' The clipboard keeps the image itself, so only a saved one is disposed.
            PicBox.Image.Dispose()
        End If
        PicBox.Dispose()
    End Sub

    ''' <summary>
    ''' The diagram's grid on a picture of PicSize: first and last string b and r, string spacing
    ''' spc, top line t, fret height H1 and last fret line bo.
    ''' </summary>
    Friend Sub ChartGrid(ByVal PicSize As Size, ByVal ThisChord As Chord, ByRef b As Integer, ByRef r As Integer, ByRef t As Integer, ByRef bo As Integer, ByRef spc As Integer, ByRef H1 As Integer)
        ' Needs at least two strings and one fret, since it divides by Strings - 1 and by Frets.
        ' Example: 200x300 gives b = CInt(38.6) = 39, r = 175, t = CInt(61.2) = 61 and bo =
        ' CInt(244.9) = 245. Six strings then give spc = Fix(27.2) = 27 and r = 174; five frets
        ' give H1 = Fix(36.8) = 36 and bo = 241.
        b = CInt(PicSize.Width * 0.19318181818181818)
        r = CInt(PicSize.Width * 0.875)
        t = CInt(PicSize.Height * 0.20408163265306122)
        bo = CInt(PicSize.Height * 0.81632653061224492)
        ' Spacing is truncated and r and bo are pulled back onto the grid, so the lines drawn
        ' Step by Step end exactly on the last string and fret line.
        spc = Fix((r - b) / (ThisChord.Strings - 1))
        r = b + (spc * (ThisChord.Strings - 1))
        H1 = Fix((bo - t) / (ThisChord.Frets))
        bo = t + (H1 * (ThisChord.Frets))
    End Sub

    ' ************************************************************************************************
    '   Edit The Diagram
    ' ************************************************************************************************
    ''' <summary>
    ''' Above the grid is the name, below it the string texts. On the grid the left button marks
    ''' or unmarks the nearest string at the fret clicked (fret 0 just above the top line) with the
    ''' current decoration; the right button puts a barre from that string to the last.
    ''' </summary>
    Private Sub picChart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picChart.MouseDown
        Dim b, r, t, bo, spc, H1 As Integer
        Dim StringNo, FretNo As Integer
        Dim DecorationText As String = ""

        ' The same grid that ShowChord draws is used here, so clicks map onto the lines as they
        ' appear.
        ChartGrid(picChart.Size, CurrentChord, b, r, t, bo, spc, H1)
        ' With t 61 and H1 36, a click above y = 43 edits the name, a click at y 241 or lower
        ' edits the string texts, and anything between lands on the grid.
        If e.Y < t - H1 / 2 Then
            frmUserName.ShowDialog(Me)
        ElseIf e.Y >= bo Then
            frmUserNotes.ShowDialog(Me)
        Else
            ' CInt rounds to the nearest string line: x = 80 gives (80 - 39) / 27 = 1.52, which
            ' becomes 2 and so string 3. Clicks beyond the outer strings are clamped to them.
            StringNo = CInt((e.X - b) / spc) + 1
            If StringNo < 1 Then StringNo = 1
            If StringNo > CurrentChord.Strings Then StringNo = CurrentChord.Strings
            ' A click from y = 43 to 60 gives fret 0; y = 115 gives (115 - 61) \ 36 + 1 = fret 2.
            If e.Y < t Then FretNo = 0 Else FretNo = (e.Y - t) \ H1 + 1
            If e.Button = MouseButtons.Left Then
                ' An empty text leaves the note's name shown.
                If CurrDecorationName = "FreeText" Then DecorationText = InputBox("Text to show at this position:", "Free Text")
                CurrentChord.Fret(StringNo, FretNo, CurrDecorationName, CurrDecorationColor, DecorationText)
            ElseIf e.Button = MouseButtons.Right And FretNo >= 1 Then
                CurrentChord.AddBarre(FretNo, StringNo, CurrentChord.Strings)
            End If
            ' Copying to favourites is allowed only while the chord has notes, meaning GetAllNotes
            ' is not empty.
            CopyCurrentToFavoritesToolStripMenuItem.Enabled = (CurrentChord.GetAllNotes <> "")
        End If
        ' The chart is redrawn after every click, including after the name and string-text dialogs
        ' close.
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        ' This button never takes TopFret below 1, while cmdDown_Click sets no upper limit.
        If CurrentChord.TopFret > 1 Then CurrentChord.TopFret = CurrentChord.TopFret - 1
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        CurrentChord.TopFret = CurrentChord.TopFret + 1
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    Private Sub cmdNoBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNoBar.Click
        CurrentChord.ClearBarre()
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Clearing reapplies the saved options without marks and resets both session flags,
        ' undoing any change to the name or string-text mode.
        ChordFromSettings(False)
        CurrentChord.SessionCalcChord = My.Settings.CalculateChord
        CurrentChord.SessionShowNotes = My.Settings.ShowNotes
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    ' ************************************************************************************************
    '   Favourites And Files
    ' ************************************************************************************************
    Private Sub lstFavorites_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFavorites.SelectedIndexChanged
        ' The delete icon and the copy-to-editor command follow whether anything is selected.
        picDelete.Visible = (lstFavorites.SelectedIndex >= 0)
        CopySelectedToCurrentToolStripMenuItem.Enabled = (lstFavorites.SelectedIndex >= 0)
    End Sub

    Private Sub picDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDelete.Click
        ' With DoNotShowConfirm set, deletion skips the dialog; otherwise only Yes deletes.
        If My.Settings.DoNotShowConfirm OrElse dlgDelete.ShowDialog(Me) = DialogResult.Yes Then
            ' From the end, so the indexes still to be read do not move. List index i is
            ' SavedChord(i + 1).
            For i As Integer = lstFavorites.Items.Count - 1 To 0 Step -1
                If lstFavorites.GetSelected(i) Then
                    ' Example: favourites in slots 1 to 3, with list index 0 deleted. Slot 2 moves
                    ' to 1 and slot 3 to 2, then the array shrinks to an upper bound of 2.
                    For j As Integer = i + 1 To UBound(SavedChord) - 1
                        SavedChord(j) = SavedChord(j + 1)
                    Next
                    ReDim Preserve SavedChord(UBound(SavedChord) - 1)
                    lstFavorites.Items.RemoveAt(i)
                End If
            Next
            ' Saving is disabled once no favourites remain, and AddFavorite enables it again.
            If lstFavorites.Items.Count = 0 Then
                cmdSave.Enabled = False
                SaveFavoritesToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub

    Private Sub OpenToCurrentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToCurrentToolStripMenuItem.Click
        OpenFileDialog1.Filter = "IxneNo Chord Files (*.qc3)|*.qc3"
        OpenFileDialog1.Multiselect = False
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            ' The file's whole text replaces CurrentChord's contents through Import.
            CurrentChord.Import(IO.File.ReadAllText(OpenFileDialog1.FileName))
            ShowChord(Me.picChart, CurrentChord)
        End If
    End Sub

    Private Sub OpenToFavoritesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToFavoritesToolStripMenuItem.Click
        OpenFileDialog1.Filter = "IxneNo Chord Files (*.qc3)|*.qc3"
        ' Several files may be chosen; each goes into a new Chord and becomes a favourite, in the
        ' order the dialog returns the names.
        OpenFileDialog1.Multiselect = True
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            For Each FileName As String In OpenFileDialog1.FileNames
                Dim NewChord As New Chord
                NewChord.Import(IO.File.ReadAllText(FileName))
                AddFavorite(NewChord)
            Next
        End If
    End Sub

    Private Sub SaveFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFavoritesToolStripMenuItem.Click, cmdSave.Click
        ' The Save button and the menu command both open frmSave.
        frmSave.ShowDialog(Me)
    End Sub

    ' ************************************************************************************************
    '   Settings Dialogs
    ' ************************************************************************************************
    Private Sub Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOptions.Click, OptionsToolStripMenuItem.Click
        ' OptionsChord is a new Chord filled from CurrentChord's export, so frmOptions can preview
        ' and change it without touching CurrentChord. When the dialog closes, the saved options
        ' are reapplied with the marks kept and the session flags reset.
        OptionsChord = New Chord
        OptionsChord.Import(CurrentChord.Export)
        frmOptions.ShowDialog(Me)
        ChordFromSettings(True)
        CurrentChord.SessionCalcChord = My.Settings.CalculateChord
        CurrentChord.SessionShowNotes = My.Settings.ShowNotes
        ShowTuning()
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    Private Sub Tuning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTuning.Click, TuningPreferencesToolStripMenuItem.Click
        ' Unlike the options dialog, the tuning dialog leaves the session flags as they are.
        frmTuning.ShowDialog(Me)
        ChordFromSettings(True)
        ShowTuning()
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    Private Sub ShowTuning()
        ' Commas become spaces, so "E,A,D,G,B,E" shows as "E A D G B E". The button shows the
        ' saved tuning and the label the tuning of the current chord.
        cmdTuning.Text = My.Settings.TuningName & " Tuning: " & Trim(Replace(My.Settings.CurrentTuning, ",", " "))
        lblCurrentTuning.Text = "Chord Tuning in use: " & Trim(Replace(CurrentChord.GetTuningString, ",", " "))
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

#Region " Menu Control "

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        frmUpdate.ShowDialog(Me)
    End Sub

    Private Sub CopyImageToCliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyImageToCliToolStripMenuItem.Click
        ' The clipboard copy is drawn ClipWidth pixels wide, whatever the window's size.
        SaveGraphic(CurrentChord, "Clipboard", My.Settings.ClipWidth)
    End Sub

    Private Sub UsingIxneNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsingIxneNoToolStripMenuItem.Click
        Try
            ' The guide is opened by its file association, with the relative name resolved against
            ' the current directory; any exception shows the message instead.
            Process.Start("IxneNoUserGuide.htm")
        Catch ex As Exception
            MsgBox("Unable to open the IxneNo User Guide. The file IxneNoUserGuide.htm cannot be opened, or is corrupt", MsgBoxStyle.Exclamation, "Unable to open Help File")
        End Try
    End Sub

    Private Sub ChordDefinitionEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChordDefinitionEditorToolStripMenuItem.Click
        frmChordDef.ShowDialog(Me)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAboutFree.ShowDialog(Me)
    End Sub

#End Region


    '--------------------------Toolbox and Resizing ----------------------------------

    Private Sub cmdDecorate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDecorate.Click

        ' The button's caption is the only record of whether the toolbox is open.
        If cmdDecorate.Text = "Show Toolbox" Then
            ' The label appears only when the root colour is not black, matching ShowChord, which
            ' recolours root strings only then.
            If My.Settings.RootColor <> Color.Black Then lblRootNote.Visible = True Else lblRootNote.Visible = False 'Show root notes
            CurrentWidth = MaxWidth
            ' CurrentWidth is set first so the Resize handler keeps the new width rather than
            ' snapping back; position and height stay unchanged.
            MoveWindow(Me.Handle, Me.Left, Me.Top, CurrentWidth, Me.Height, True)
            cmdDecorate.Text = "Hide Toolbox"


        Else
            CurrentWidth = MinWidth
            MoveWindow(Me.Handle, Me.Left, Me.Top, CurrentWidth, Me.Height, True)
            cmdDecorate.Text = "Show Toolbox"
            ' Hiding the toolbox resets to the large dot in black, overriding any colour
            ' SetDecoration loaded for it.
            SetDecoration(Me.picCL1)
            cmdColor.BackColor = Color.Black
            CurrDecorationColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Makes the box's decoration current: its name less "pic" is the code DrawDecoration looks for,
    ''' and its colour is the one cmdColor_Click stored for it, black where none is stored.
    ''' </summary>
    Private Sub SetDecoration(ByVal DecorationBox As PictureBox)
        Dim SavedColor As String
        ' Dropping the first three letters turns "picCL1" into "CL1", the code DrawDecoration
        ' searches for.
        CurrDecorationName = Mid(DecorationBox.Name, 4)
        ' Borders are cleared on every PictureBox placed directly on the form except the chart and
        ' the delete icon, then the chosen box is outlined.
        For Each BoxControl As Control In Me.Controls
            If TypeOf BoxControl Is PictureBox And Not (BoxControl Is picChart Or BoxControl Is picDelete) Then
                CType(BoxControl, PictureBox).BorderStyle = BorderStyle.None
            End If
        Next
        DecorationBox.BorderStyle = BorderStyle.FixedSingle
        ' Colours are read from Visual Basic's per-user settings store under an application and
        ' section name, keyed by decoration code; a missing entry gives black.
        SavedColor = GetSetting("PririTro", "Decorations", CurrDecorationName, "")
        If SavedColor = "" Then CurrDecorationColor = Color.Black Else CurrDecorationColor = Color.FromArgb(CInt(Val("&H" & SavedColor)))
        cmdColor.BackColor = CurrDecorationColor
    End Sub

    ''' <summary>
    ''' All 26 decoration boxes share this handler; the sender's name picks the decoration.
    ''' </summary>
    Private Sub SelectBox(ByVal sender As PictureBox, ByVal e As System.EventArgs) Handles picCL3.Click, picCL2.Click, picCL1.Click, _
    picCS3.Click, picCS2.Click, picCS1.Click, _
    picSL3.Click, picSL2.Click, picSL1.Click, _
    picSS3.Click, picSS2.Click, picSS1.Click, _
    picDL3.Click, picDL2.Click, picDL1.Click, _
    picDS3.Click, picDS2.Click, picDS1.Click, _
    picStL3.Click, picStL2.Click, picStL1.Click, _
    picStS3.Click, picStS2.Click, picStS1.Click, _
    picFreeText.Click, picMuteX.Click

        SetDecoration(sender)

    End Sub

    Private Sub cmdColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColor.Click
        ' Cancelling the dialog keeps the decoration's colour.
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The chosen colour applies from the next click on; decorations already placed keep
        ' theirs.
        cmdColor.BackColor = ColorDialog1.Color
        CurrDecorationColor = ColorDialog1.Color
        ' Stored per decoration as ARGB hex, e.g. opaque red gives "FFFF0000".
        SaveSetting("PririTro", "Decorations", CurrDecorationName, Hex(CurrDecorationColor.ToArgb))
    End Sub

    ''' <summary>
    ''' After a drag the width is restored, the bitmap is rebuilt at picChart's new size and the
    ''' chord is redrawn, so the drawing never stretches.
    ''' </summary>
    Private Sub frmMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Me.Width = CurrentWidth
        ResizePage()
        ShowChord(Me.picChart, CurrentChord)
    End Sub


    ''' <summary>
    ''' Runs on every size change during a drag, holding the width while the height follows the
    ''' mouse.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Width = CurrentWidth
    End Sub

    Private Sub cmdDrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDrag.Click
        ' With a favourite selected, the button copies it into the editor; otherwise it copies the
        ' current chord into the favourites.
        If lstFavorites.SelectedIndex >= 0 Then SendToEditor() Else SendToFavorites()
    End Sub

    Private Sub SendToFavorites()
        Dim NewChord As New Chord
        ' A new Chord filled from the export becomes the favourite, so CurrentChord itself is
        ' never placed in the list.
        NewChord.Import(CurrentChord.Export)
        AddFavorite(NewChord)
    End Sub

    Private Sub AddFavorite(ByVal NewChord As Chord)
        ' SavedChord grows by one slot and the list by one entry, keeping list index n matched to
        ' slot n + 1. The list text is the chord's name at the time it is added.
        ReDim Preserve SavedChord(UBound(SavedChord) + 1)
        SavedChord(UBound(SavedChord)) = NewChord
        lstFavorites.Items.Add(NewChord.UserChordName)
        cmdSave.Enabled = True
        SaveFavoritesToolStripMenuItem.Enabled = True
    End Sub

    Private Sub SendToEditor()
        ' List index n is slot n + 1; the favourite's export replaces the editor's chord through
        ' Import.
        CurrentChord.Import(SavedChord(lstFavorites.SelectedIndex + 1).Export)
        ShowChord(Me.picChart, CurrentChord)
    End Sub

    Private Sub CopyCurrentToFavoritesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyCurrentToFavoritesToolStripMenuItem.Click
        ' The menu command does the same as the button with nothing selected.
        SendToFavorites()
    End Sub

    Private Sub CopySelectedToCurrentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectedToCurrentToolStripMenuItem.Click
        ' Expects a selected favourite; the command is enabled only while lstFavorites has one.
        SendToEditor()
    End Sub

End Class
