Imports System.Drawing.Drawing2D

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ' ************************************************************************************************
    '   Global Objects and Variables Used In This File
    ' ************************************************************************************************


    Public CurrentChord As Chord


    ' ************************************************************************************************
    '   Module To Draw The Decorations
    ' ************************************************************************************************

    Public Sub DrawDecoration(ByRef myChart As Graphics, ByVal DrawColor As Color, ByVal LStringPX As Integer, ByVal VertPX As Integer, ByVal FretSpacing As Integer, ByVal Decoration As String, ByVal ThisNoteName As String)

        ' Decoration is searched for each code as a substring, ignoring case, so one string may
        ' hold several codes and each match draws in turn over what was drawn before. A string
        ' holding none of the codes draws nothing. LStringPX and VertPX are the centre of every
        ' shape and of the text.
        Dim I As Integer
        Dim myPen As Pen
        Dim myBrush As SolidBrush
        Dim myBrush2 As SolidBrush
        Dim myFont As Font
        Dim strFormat As New StringFormat
        Dim myScaleAdjust As Double

        myBrush = New SolidBrush(DrawColor)
        myBrush2 = New SolidBrush(DrawColor)
        ' Every outline below shares myPen, and its DashStyle is never set back to Solid. Once any
        ' "3" code has matched, every later outline in the same call is dotted too, following the
        ' order of the blocks here.
        myPen = New Pen(DrawColor)
        myPen.Width = 1

        ' The star blocks use these ten points as vertices and assign all of them before building
        ' each array, so values from an earlier star never carry over.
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
            myChart.FillEllipse(myBrush2, Int(LStringPX - I \ 2), Int(VertPX - I \ 2), I, I)
        End If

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
            ' Squares are 0.7 of the fret spacing, against 0.8 for the large circle. With
            ' FretSpacing 30, I = 21 and the square runs from LStringPX - 10 to LStringPX + 11.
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


        ' Small squares use 0.4 of the fret spacing. With FretSpacing 30, I = 12 and the square
        ' spans 6 px either side of the centre.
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
            ' The vertices go top, right, bottom, left, each I \ 2 from the centre. With
            ' FretSpacing 30, I = 24 and the tips sit 12 px out. A four-point convex shape fills
            ' the same under either fill mode.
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
            I = CInt(FretSpacing * 0.68)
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
            ' Star vertices sit on a grid about 100 units across, centred on the note, with x from
            ' -49 to 49 and y from -47 to 47. Negative y is upward on screen. myScaleAdjust maps
            ' that grid to 0.8 of the fret spacing. With FretSpacing 50 it is 0.4, so the top tip
            ' is 18.8 px above VertPX and is rounded to 19 when the Point is built.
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
            ' The ten points alternate between outer tip and inner corner, running clockwise from
            ' the top tip. They trace one outline that never crosses itself, so the same order
            ' serves both fill and outline.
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


        ' The small star uses the same grid scaled by 0.6 instead of 0.8. With FretSpacing 50 the
        ' scale is 0.3, so the top tip lands 14.1 px above VertPX and rounds to 14.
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
            ' Only the family name is taken from the ChordFont setting. The size follows the fret
            ' spacing, 0.6 of it truncated to whole points, so FretSpacing 30 gives 18. Font
            ' rejects a size of zero, so this needs FretSpacing of at least 2.
            myFont = New Font(My.Settings.ChordFont.Name, fontSize, FontStyle.Regular)

            ' Centring on both axes makes LStringPX, VertPX the middle of the drawn text rather
            ' than its top-left corner.
            strFormat.Alignment = StringAlignment.Center
            strFormat.LineAlignment = StringAlignment.Center
            ' The "X" is painted with myBrush, the same colour as the fills, which use myBrush2.
            myChart.DrawString("X", myFont, myBrush, LStringPX, VertPX, strFormat)
        End If


        If InStr(Decoration, "FreeText", CompareMethod.Text) > 0 Then
            ' The text is 0.4 of the fret spacing in whole points, so FretSpacing 30 gives 12. A
            ' FretSpacing below 3 truncates to 0, which Font does not accept.
            Dim fontSize As Single = CSng(Int(FretSpacing * 0.4))
            myFont = New Font(My.Settings.ChordFont.Name, fontSize, FontStyle.Regular)

            strFormat.Alignment = StringAlignment.Center
            strFormat.LineAlignment = StringAlignment.Center
            ' The text is pushed down by 8 percent of the font's line height, for example 1.6 px
            ' when Height is 20. Its centre therefore sits a little below VertPX.
            myChart.DrawString(ThisNoteName, myFont, myBrush, LStringPX, VertPX + (myFont.Height * 0.08), strFormat)
        End If

    End Sub

    ' ************************************************************************************************
    '   Set Status Texts On StatusBar
    ' ************************************************************************************************
    Private Sub SetCurrentStatus()
        ' CurrentChord must be set before this runs, and SStrip must already hold at least two
        ' items. In scale mode the first item reads "Scale Mode" whatever SessionCalcChord says.
        If CurrentChord.IsChord Then
            If CurrentChord.SessionCalcChord Then
                SStrip.Items(0).Text = "Auto Chord Names"
            Else
                SStrip.Items(0).Text = "Manual Chord Names"
            End If
        Else
            SStrip.Items(0).Text = "Scale Mode"
        End If

        ' The second item depends only on SessionShowNotes and is set the same way in chord and
        ' scale mode.
        If CurrentChord.SessionShowNotes Then
            SStrip.Items(1).Text = "Auto String Notes"
        Else
            SStrip.Items(1).Text = "Manual String Text"
        End If
    End Sub


End Class
