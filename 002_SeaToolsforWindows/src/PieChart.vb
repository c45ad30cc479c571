' Draws a pie chart of named integer values into a PictureBox as a layered image with a raised,
' three-dimensional look, and lets the caller hit-test and outline a slice under a point. Callers
' add name/value pairs, then call DrawChart, which turns the values into cumulative angles and
' renders three cached bitmaps: darker slice colors, normal slice colors, and leader lines with
' names. RedrawChart composites those bitmaps, stacking the dark layer ten pixels deep under the
' light one, so it must run only after DrawChart has filled them. SelectSlice hit-tests by
' repainting slices into a scratch bitmap, and HighlightSlice outlines the chosen slice on a copy
' of the light layer, which RedrawChart then uses instead. DrawChart, SelectedSlice and
' HighlightSlice each recompute the same layout from the PictureBox size, so their geometry must
' be changed together.
Option Compare Text

Imports System.Collections
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Public Class PieChart
    ''' <summary>
    ''' Slices in shaded colors, drawn at the same positions as the light layer so they show only as
    ''' the side wall under it.
    ''' </summary>
    Private m_BitmapDark As Bitmap
    Private m_BitmapLight As Bitmap
    ''' <summary>
    ''' Leader lines and slice names, drawn last over every other layer.
    ''' </summary>
    Private m_BitmapLabel As Bitmap
    ''' <summary>
    ''' Copy of the light layer with the selected slice outlined; Nothing means no highlight.
    ''' </summary>
    Private m_HilightedBitmap As Bitmap = Nothing
    Private m_names As New ArrayList
    ''' <summary>
    ''' Values are kept as strings and parsed with Convert.ToInt64 when angles are computed, so
    ''' non-numeric text throws a FormatException there.
    ''' </summary>
    Private m_values As New ArrayList
    ''' <summary>
    ''' Index of the outlined slice, or -1 for none.
    ''' </summary>
    Private m_lastSliceSelected As Integer = -1
    Private m_pieColor As New ArrayList


    ' P/Invoke declarations
    <DllImport("gdi32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function BitBlt(hdcDest As IntPtr, nXDest As Integer, nYDest As Integer, nWidth As Integer, nHeight As Integer, hdcSrc As IntPtr, nXSrc As Integer, _
    nYSrc As Integer, dwRop As Integer) As Boolean
    End Function

    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' The cached dark, light and label bitmaps are kept, so RedrawChart still shows the previous
    ''' chart until DrawChart runs again.
    ''' </summary>
    Public Sub ClearValues()
        m_names.Clear()
        m_values.Clear()
        m_lastSliceSelected = -1
        m_HilightedBitmap = Nothing
    End Sub

    ''' <summary>
    ''' Names and values share an index: slice i spans angles(i) to angles(i+1) and is labeled with
    ''' name i.
    ''' </summary>
    Public Sub AddValue(ByVal Name As String, ByVal Value As String)
        m_names.Add(Name)
        m_values.Add(Value)
    End Sub

    Public Sub DrawChart(ByRef PicBox As PictureBox)
        Dim UnitAngle, Counter As Integer
        Dim Radius As Double
        Dim myAngles As Array = Nothing
        ' Holds one more entry than there are values, starting at 0.
        myAngles = Me.ConvertValuesToAngles(m_values.ToArray)
        ' Each call allocates new bitmaps sized to the current client area, so the old ones are
        ' released first.
        If m_BitmapDark IsNot Nothing Then m_BitmapDark.Dispose()
        If m_BitmapLight IsNot Nothing Then m_BitmapLight.Dispose()
        If m_BitmapLabel IsNot Nothing Then m_BitmapLabel.Dispose()
        m_BitmapDark = Nothing
        m_BitmapLight = Nothing
        m_BitmapLabel = Nothing

        Dim g As Graphics, gg As Graphics, g2 As Graphics
        Dim sX As Double

        Dim iNDX As Short
        Dim colorIndex As Short
        Dim X, Y, X2, Y2 As Integer
        Dim ColrA As Color
        Dim pieRadius As Integer

        Dim picGraphics As Graphics = PicBox.CreateGraphics()

        m_BitmapDark = New Bitmap(PicBox.ClientSize.Width, PicBox.ClientSize.Height, picGraphics)
        m_BitmapLight = New Bitmap(PicBox.ClientSize.Width, PicBox.ClientSize.Height, picGraphics)
        m_BitmapLabel = New Bitmap(PicBox.ClientSize.Width, PicBox.ClientSize.Height, picGraphics)

        gg = Graphics.FromImage(m_BitmapDark)
        g2 = Graphics.FromImage(m_BitmapLight)
        g = Graphics.FromImage(m_BitmapLabel)

        ' Layout uses the outer Height and Width, while the bitmaps use ClientSize, so a border
        ' makes the layout slightly larger than the bitmap.
        Dim PicTall As Integer = PicBox.Height
        Dim PicWide As Integer = PicBox.Width

        ' For a 400x300 box: pie box 250x180, XOFFSET 75, YOFFSET 60.
        Dim proportion As Single = 0.6
        Dim pieHEIGHT As Integer = CInt(PicTall * proportion)
        Dim widthProportion As Single = 0.625
        Dim pieWIDTH As Integer = CInt(PicWide * widthProportion)
        Dim YOFFSET As Integer = CInt((PicTall - pieHEIGHT) / 2)
        Dim XOFFSET As Integer = CInt((PicWide - pieWIDTH) / 2)

        Radius = 10
        Dim nMargin As Integer = CInt(Radius * 2)
        Dim WDT As Integer = 20
        ' Reserves twice the outward shift plus a further 20 pixels of height; for the 250x180 box
        ' this gives 230x140.
        Dim pHEIGHT As Integer = pieHEIGHT - nMargin - WDT
        Dim pWIDTH As Integer = pieWIDTH - nMargin

        Dim widthAdjust As Single = 1
        ' Scales the outward shift to the ellipse shape: the longer axis gets 1 and the shorter
        ' gets the ratio, e.g. 140/230 gives about 0.609 for height.
        Dim heightAdjust As Single = CSng(pHEIGHT / pWIDTH)
        If (pHEIGHT > pWIDTH) Then
            widthAdjust = CSng(pWIDTH / pHEIGHT)
            heightAdjust = 1
        End If


        iNDX = 0
        For Counter = myAngles.GetLowerBound(0) To myAngles.GetUpperBound(0) - 1
            ' Zero-width slices are skipped here, in labeling and in hit-testing.
            If myAngles(Counter + 1) <> myAngles(Counter) Then
                ' Midpoint of the slice in degrees, e.g. 0 to 120 gives 60, then converted to
                ' radians.
                UnitAngle = CInt(myAngles(Counter) + ((myAngles(Counter + 1) - myAngles(Counter)) / 2))
                sX = UnitAngle / 57.29577951308232

                ' iNDX counts only drawn slices, so the 18 palette colors cycle by visible order.
                colorIndex = CShort(iNDX Mod m_Colors.Length)
                ColrA = Me.DarkShade(m_Colors(colorIndex))
                Dim darkBrush As New SolidBrush(ColrA), lightBrush As New SolidBrush(m_Colors(colorIndex))

                ' Shifts each slice's bounding box 10 pixels out along its mid-angle; the added
                ' Radius makes the shift 20 at 0 degrees and 0 at 180, keeping it inside the
                ' margin.
                X = CInt(Convert.ToInt32(Radius * (Math.Cos(sX) * widthAdjust)) + Radius + XOFFSET)
                Y = CInt(Convert.ToInt32(Radius * (Math.Sin(sX) * heightAdjust)) + Radius + YOFFSET)
                gg.FillPie(darkBrush, X, Y, pWIDTH, pHEIGHT, myAngles(Counter), myAngles(Counter + 1) - myAngles(Counter))

                iNDX += 1
                g2.FillPie(lightBrush, X, Y, pWIDTH, pHEIGHT, myAngles(Counter), myAngles(Counter + 1) - myAngles(Counter))
                darkBrush.Dispose() : lightBrush.Dispose()
            End If
        Next

        ' Get the longer distance -- width or height.
        If pHEIGHT > pWIDTH Then
            ' Half the longer axis, so the label radius, scaled by the same adjusts, starts
            ' outside the ellipse.
            pieRadius = CInt(pHEIGHT / 2)
        Else
            pieRadius = CInt(pWIDTH / 2)
        End If

        'draw the labels after the outer edges
        Dim lastLabel As Integer = 0
        For Counter = myAngles.GetLowerBound(0) To myAngles.GetUpperBound(0) - 1
            'get the halfway point between the last angle and the current one
            'this is what will be drawn

            Dim labelerR As Double = pieRadius + 10
            ' Leader lines run from pieRadius+10 out to pieRadius+40, e.g. 125 to 155 when pWIDTH
            ' is 230.
            Dim labelThickness As Double = 30
            Dim outerR As Double = labelerR + labelThickness

            If myAngles(Counter + 1) <> myAngles(Counter) Then
                UnitAngle = CInt(myAngles(Counter) + ((myAngles(Counter + 1) - myAngles(Counter)) / 2))
                sX = UnitAngle / 57.29577951308232

                ' Measured from the bounding-box corner as in the slice offset; the half-size
                ' additions below move the points to the ellipse center.
                Dim startX As Integer = CInt(Convert.ToInt32(labelerR * (Math.Cos(sX) * widthAdjust)) + Radius + XOFFSET)
                Dim startY As Integer = CInt(Convert.ToInt32(labelerR * (Math.Sin(sX) * heightAdjust)) + Radius + YOFFSET)

                Dim endX As Integer = CInt(Convert.ToInt32(outerR * (Math.Cos(sX) * widthAdjust)) + Radius + XOFFSET)
                Dim endY As Integer = CInt(Convert.ToInt32(outerR * (Math.Sin(sX) * heightAdjust)) + Radius + YOFFSET)

                startX = CInt(startX + (pWIDTH / 2))
                startY = CInt(startY + (pHEIGHT / 2))

                endX = CInt(endX + (pWIDTH / 2))
                endY = CInt(endY + (pHEIGHT / 2))

                X2 = endX
                Y2 = endY

                'draw the label line
                g.DrawLine(Pens.DarkGray, startX, startY, endX, endY)

                Dim offsetter As Integer
                Dim BoundY1 As Integer
                Dim BoundY2 As Integer
                ' Screen Y grows downward, so offsetter is +1 when the leader points down and -1
                ' otherwise.
                If endY > startY Then
                    offsetter = 1
                    BoundY1 = endY
                    BoundY2 = startY
                Else
                    offsetter = -1
                    BoundY1 = startY
                    BoundY2 = endY
                End If

                Dim curveFactor As Short = 5
                Dim verticalAdjust As Short = 3

                ' Ratio of the smaller to the larger Y; e.g. startY 100 and endY 150 give 0.667
                ' and a curveOffset of CInt(3.33) = 3.
                Dim divide As Single = CSng(BoundY2 / BoundY1)
                Dim fontSize As Integer = 10
                Dim RectHeight As Integer = 20
                Dim curveOffset As Integer = CInt(divide * curveFactor * offsetter)
                ' About two-thirds of the point size (CInt(6.6) = 7), lifting the text so it sits
                ' near the line end.
                Dim fontHeight As Integer = CInt(fontSize * 0.66)
                verticalAdjust = CShort(verticalAdjust * offsetter)

                'check for overbleed
                While (Math.Abs(Y2 - lastLabel) <= fontSize - 2)
                    Y2 += 1 * offsetter
                End While
                ' Stored before curveOffset is added, so the spacing test compares unshifted
                ' positions.
                lastLabel = Y2
                Y2 = Y2 + curveOffset

                ' Text starts 20 pixels left of the leader end.
                Dim textX1 As Integer = X2 - RectHeight
                Dim textY1 As Integer = Y2 + curveOffset - fontHeight + verticalAdjust

                'draw label line under it

                g.DrawLine(Pens.WhiteSmoke, endX, endY, X2, Y2)

                Dim font As New Font(Drawing.FontFamily.GenericSansSerif, fontSize, FontStyle.Regular, GraphicsUnit.Point)
                g.DrawString(CStr(m_names(Counter)), font, Brushes.WhiteSmoke, Convert.ToSingle(textX1), Convert.ToSingle(textY1))
                font.Dispose()
            End If
        Next

        picGraphics.Dispose()
        g.Dispose() : gg.Dispose() : g2.Dispose()

        ' Composites the new layers onto the PictureBox.
        RedrawChart(PicBox)
    End Sub

    ''' <summary>
    ''' Returns the slice index under the point, or -1, and repaints only when the selection
    ''' changes.
    ''' </summary>
    Public Function SelectSlice(ByVal X As Integer, ByVal Y As Integer, ByRef PicBox As PictureBox) As Integer
        Dim SlcNum As Integer
        SlcNum = SelectedSlice(X, Y, PicBox)
        If SlcNum <> m_lastSliceSelected Then
            If m_HilightedBitmap IsNot Nothing Then m_HilightedBitmap.Dispose()
            m_HilightedBitmap = Nothing
            ' Repaints without the old outline first; HighlightSlice then repaints again with the
            ' new one.
            RedrawChart(PicBox)
            If SlcNum > -1 Then
                HighlightSlice(SlcNum, PicBox)
            End If
            m_lastSliceSelected = SlcNum
        End If
        Return SlcNum
    End Function

    Private Function SelectedSlice(ByVal X As Integer, ByVal Y As Integer, ByVal PicBox As PictureBox) As Integer
        Dim UnitAngle, Counter As Integer
        Dim Radius As Double
        Dim myAngles As Array = Nothing
        myAngles = Me.ConvertValuesToAngles(m_values.ToArray)

        Dim g As Graphics, gg As Graphics
        Dim sX As Double

        g = PicBox.CreateGraphics()

        ' Scratch bitmap; its pixels start transparent, so only painted pixels compare equal to
        ' black.
        Dim DarkBmp As New Bitmap(PicBox.ClientSize.Width, PicBox.ClientSize.Height, g)
        gg = Graphics.FromImage(DarkBmp)


        Dim PicTall As Integer = PicBox.Height
        Dim PicWide As Integer = PicBox.Width

        Dim proportion As Single = 0.6
        Dim pieHEIGHT As Integer = CInt(PicTall * proportion)
        Dim widthProportion As Single = 0.625
        Dim pieWIDTH As Integer = CInt(PicWide * widthProportion)
        Dim YOFFSET As Integer = CInt((PicTall - pieHEIGHT) / 2)
        Dim XOFFSET As Integer = CInt((PicWide - pieWIDTH) / 2)

        Radius = 10
        Dim nMargin As Integer = CInt(Radius * 2)
        Dim WDT As Integer = 20
        Dim pHEIGHT As Integer = pieHEIGHT - nMargin - WDT
        Dim pWIDTH As Integer = pieWIDTH - nMargin

        Dim widthAdjust As Single = 1
        Dim heightAdjust As Single = CSng(pHEIGHT / pWIDTH)
        If (pHEIGHT > pWIDTH) Then
            widthAdjust = CSng(pWIDTH / pHEIGHT)
            heightAdjust = 1
        End If

        ' Start with outer layer
        SelectedSlice = -1

        Dim X1, Y1 As Integer
        For Counter = myAngles.GetLowerBound(0) To myAngles.GetUpperBound(0) - 1
            If myAngles(Counter + 1) <> myAngles(Counter) Then
                UnitAngle = CInt(myAngles(Counter) + ((myAngles(Counter + 1) - myAngles(Counter)) / 2))
                sX = UnitAngle / 57.29577951308232

                X1 = CInt(Convert.ToInt32(Radius * (Math.Cos(sX) * widthAdjust)) + Radius + XOFFSET)
                Y1 = CInt(Convert.ToInt32(Radius * (Math.Sin(sX) * heightAdjust)) + Radius + YOFFSET)
                ' Slices accumulate in black; since the loop exits at the first black pixel, the
                ' earliest slice covering the point wins. The geometry matches DrawChart's light
                ' layer, not the dark wall below it.
                gg.FillPie(Brushes.Black, X1, Y1, pWIDTH, pHEIGHT, myAngles(Counter), myAngles(Counter + 1) - myAngles(Counter))

                ' GetPixel throws ArgumentOutOfRangeException for a point outside the client-area
                ' bitmap, so callers must pass points inside it.
                If DarkBmp.GetPixel(X, Y).ToArgb() = Color.Black.ToArgb() Then
                    SelectedSlice = Counter
                    Exit For
                End If
            End If
        Next
        g.Dispose()
        gg.Dispose()
        DarkBmp.Dispose()
    End Function

    ''' <summary>
    ''' Requires DrawChart to have run, so the light layer exists, and an index from 0 to one less
    ''' than the value count, so iNDX+1 is a valid angle.
    ''' </summary>
    Private Sub HighlightSlice(ByVal SelectedSlice As Integer, ByVal PicBox As PictureBox)
        ' Outlines a copy so the cached light layer stays unmarked; SelectSlice releases this copy
        ' when the selection changes.
        m_HilightedBitmap = CType(m_BitmapLight.Clone, Bitmap)
        Dim UnitAngle As Integer
        Dim Radius As Double
        Dim myAngles As Array = Nothing
        myAngles = Me.ConvertValuesToAngles(m_values.ToArray)

        Dim g As Graphics, gg As Graphics
        Dim sX As Double

        g = PicBox.CreateGraphics()

        gg = Graphics.FromImage(m_HilightedBitmap)

        Dim PicTall As Integer = PicBox.Height
        Dim PicWide As Integer = PicBox.Width

        Dim proportion As Single = 0.6
        Dim pieHEIGHT As Integer = CInt(PicTall * proportion)
        Dim widthProportion As Single = 0.625
        Dim pieWIDTH As Integer = CInt(PicWide * widthProportion)
        Dim YOFFSET As Integer = CInt((PicTall - pieHEIGHT) / 2)
        Dim XOFFSET As Integer = CInt((PicWide - pieWIDTH) / 2)

        Radius = 10
        Dim nMargin As Integer = CInt(Radius * 2)
        Dim WDT As Integer = 20
        Dim pHEIGHT As Integer = pieHEIGHT - nMargin - WDT
        Dim pWIDTH As Integer = pieWIDTH - nMargin

        Dim widthAdjust As Single = 1
        Dim heightAdjust As Single = CSng(pHEIGHT / pWIDTH)
        If (pHEIGHT > pWIDTH) Then
            widthAdjust = CSng(pWIDTH / pHEIGHT)
            heightAdjust = 1
        End If

        Dim iNDX As Integer = SelectedSlice
        UnitAngle = CInt(myAngles(iNDX) + ((myAngles(iNDX + 1) - myAngles(iNDX)) / 2))
        sX = UnitAngle / 57.29577951308232

        Dim X1, Y1 As Integer

        X1 = CInt(Convert.ToInt32(Radius * (Math.Cos(sX) * widthAdjust)) + Radius + XOFFSET)
        Y1 = CInt(Convert.ToInt32(Radius * (Math.Sin(sX) * heightAdjust)) + Radius + YOFFSET)
        ' Draws only the slice outline, at the same shifted position as its fill.
        gg.DrawPie(Pens.Black, X1, Y1, pWIDTH, pHEIGHT, myAngles(iNDX), myAngles(iNDX + 1) - myAngles(iNDX))

        g.Dispose()
        gg.Dispose()

        RedrawChart(PicBox)
    End Sub

    ''' <summary>
    ''' Requires DrawChart to have created the dark and label layers first.
    ''' </summary>
    Public Sub RedrawChart(ByRef PicBox As PictureBox)
        ' Goal: copy the bitmaps to the picturebox

        Dim shadowDepth As Short = 10
        Dim g As Graphics = PicBox.CreateGraphics()
        Dim offscreenBmp As New Bitmap(PicBox.ClientSize.Width, PicBox.ClientSize.Height, g)
        ' The old image is released only after a new one is assigned, so the box never holds a
        ' released image.
        Dim previousImage As Image = PicBox.Image
        PicBox.Image = offscreenBmp

        g.Dispose()

        ' A copy of the blank client-sized bitmap serves as the canvas.
        Dim myImage As Image = CType(PicBox.Image.Clone(), Image)
        g = Graphics.FromImage(myImage)
        ' Paints dark copies from y=10 up to y=1, forming a 10-pixel side wall under the top face;
        ' with a highlight, the outlined layer is interleaved one pixel above each dark copy.
        For iNDX As Short = shadowDepth To 1 Step -1
            g.DrawImage(m_BitmapDark, 0, iNDX)
            If Not (m_HilightedBitmap Is Nothing) Then
                g.DrawImage(m_HilightedBitmap, 0, iNDX - 1)
            End If
        Next
        ' Top face at y=0: the outlined copy when present, otherwise the plain light layer.
        If Not (m_HilightedBitmap Is Nothing) Then
            g.DrawImage(m_HilightedBitmap, 0, 0)
        ElseIf Not (m_BitmapLight Is Nothing) Then
            g.DrawImage(m_BitmapLight, 0, 0)
        End If
        g.DrawImage(m_BitmapLabel, 0, 0)
        g.Dispose()
        PicBox.Image = myImage
        offscreenBmp.Dispose()
        If previousImage IsNot Nothing Then previousImage.Dispose()
    End Sub

    ''' <summary>
    ''' Turns values into running slice boundaries in whole degrees; an empty list yields only {0},
    ''' so the drawing loops run zero times.
    ''' </summary>
    Private Function ConvertValuesToAngles(ByVal ValueList As Array) As Array
        Dim UnitAngle As Short

        Dim iAngles As New ArrayList
        iAngles.Add(0)

        Dim sum As Long = 0
        For Each item In ValueList
            sum += Convert.ToInt64(item.ToString)
        Next

        'get the angles
        For Each item In ValueList
            ' Rounds the running total at each step, e.g. 1, 2, 2 give 72, 216, 360, while seven
            ' equal values give 51, 102, …, 357, so the last boundary can fall short of 360.
            UnitAngle = CShort(UnitAngle + Convert.ToInt64(item.ToString) / sum * 360)
            iAngles.Add(UnitAngle)
        Next
        Return iAngles.ToArray
    End Function

    ''' <summary>
    ''' Lowers each channel by 40, clamps at 0 and keeps alpha, e.g. (0, 161, 221) becomes (0, 121,
    ''' 181).
    ''' </summary>
    Public Function DarkShade(ByVal Colr As Color) As Color
        Dim r, g, b As Int32
        Dim dwn As Int16 = -40

        r = Colr.R + dwn
        g = Colr.G + dwn
        b = Colr.B + dwn

        If r > 255 Then r = 255
        If g > 255 Then g = 255
        If b > 255 Then b = 255
        If r < 0 Then r = 0
        If g < 0 Then g = 0
        If b < 0 Then b = 0
        Return System.Drawing.Color.FromArgb(Colr.A, r, g, b)
    End Function

    ''' <summary>
    ''' Fills m_sortAngles with angles from 270 down to 90, each followed by its mirror about 270,
    ''' giving 270, 271, 269, 272 and so on.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Dim sortAngle As Short
        Dim mirrorAngle As Integer
        For sortAngle = 270 To 90 Step -1
            m_sortAngles.Add(sortAngle)
            ' Mirror is (541 - angle) Mod 361, e.g. 269 gives 272, 180 gives 0 and 91 gives 89; at
            ' 90 it equals the angle and is skipped.
            mirrorAngle = (270 + (270 - sortAngle) + 1) Mod 361
            If mirrorAngle <> sortAngle Then
                m_sortAngles.Add(mirrorAngle)
            End If
        Next
    End Sub
    Private m_Angles() As Single = {0, 10, 45, 75, 100, 130, 170, 200, 225, 250, 270, 300, 315, 345, 360}
    ''' <summary>
    ''' Palette of 18 slice colors, used by index modulo its length.
    ''' </summary>
    Private m_Colors() As Color = { _
    Color.FromArgb(0, 161, 221), _
    Color.FromArgb(179, 33, 113), _
    Color.FromArgb(0, 143, 152), _
    Color.FromArgb(229, 62, 47), _
    Color.FromArgb(0, 174, 110), _
    Color.FromArgb(248, 190, 21), _
    Color.FromArgb(107, 196, 239), _
    Color.FromArgb(204, 84, 152), _
    Color.FromArgb(0, 176, 172), _
    Color.FromArgb(241, 97, 70), _
    Color.FromArgb(110, 190, 74), _
    Color.FromArgb(242, 205, 19), _
    Color.FromArgb(0, 98, 166), _
    Color.FromArgb(153, 27, 81), _
    Color.FromArgb(0, 95, 97), _
    Color.FromArgb(220, 31, 46), _
    Color.FromArgb(0, 152, 96), _
    Color.FromArgb(217, 172, 40)}

    ''' <summary>
    ''' Field initializers run before the constructor body, so this list exists when New fills it.
    ''' </summary>
    Private m_sortAngles As New ArrayList
End Class
