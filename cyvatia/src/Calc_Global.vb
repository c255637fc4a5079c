Imports System.Drawing
Imports System.Drawing.Drawing2D
Module Calc_Global
    ''' <summary>
    ''' Paints a button face onto the caller's Graphics. It fills an x-by-y rectangle at the origin
    ''' with a two-colour gradient, then centres the text in bold Arial at the given point size,
    ''' using colour c. Every brush, font and format it creates is disposed before returning.
    ''' </summary>
    Public Sub Calc_ButtonGraphics(ByVal x As Integer, ByVal y As Integer, _
    ByVal size As Integer, ByVal c As Color, ByVal text As String, _
    ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Col1, Col2 As Color
        Dim myBrush As SolidBrush
        Col1 = ColorTranslator.FromOle(&HFFFFFF)
        Col2 = ColorTranslator.FromOle(&HA59E5A)
        Dim lgBrush As LinearGradientBrush
        ' The gradient line runs from (0,0) to (0,y), so the colour changes from top to bottom
        ' over the full button height.
        lgBrush = New LinearGradientBrush(New Point(0, 0), _
            New Point(0, y), Col1, Col2)
        myBrush = New SolidBrush(c)
        Dim TxtFont As New Font("Arial", size, FontStyle.Bold)
        Dim Sf As New StringFormat
        Sf.Alignment = StringAlignment.Center
        Sf.LineAlignment = StringAlignment.Center
        lgBrush.GammaCorrection = True
        e.Graphics.FillRectangle(lgBrush, 0S, 0S, x, y)
        ' The text box is 2 pixels wider and taller than the filled area.
        e.Graphics.DrawString(text, TxtFont, myBrush, New RectangleF(0S, _
            0S, x + 2, y + 2), Sf)
        lgBrush.Dispose()
        myBrush.Dispose()
        TxtFont.Dispose()
        Sf.Dispose()
    End Sub
End Module
