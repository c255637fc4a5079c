''' <summary>
''' Keeps a form's controls in proportion as it is resized. FindAllControls records the form's
''' client size and each control's bounds and font size, through every container; after that,
''' ResizeAllControls scales them all by the form's new size against the recorded one. Before
''' FindAllControls it does nothing.
''' </summary>
Public Class Resizer

    Private Structure ControlInfo
        Public Bounds As Rectangle
        Public FontSize As Single
    End Structure

    Private ReadOnly original As New Dictionary(Of Control, ControlInfo)
    Private originalSize As Size

    Public Sub FindAllControls(ByVal container As Control)
        If TypeOf container Is Form Then
            original.Clear()
            originalSize = container.ClientSize
        End If
        For Each c As Control In container.Controls
            original(c) = New ControlInfo With {.Bounds = c.Bounds, .FontSize = c.Font.Size}
            If c.HasChildren Then FindAllControls(c)
        Next
    End Sub

    Public Sub ResizeAllControls(ByVal container As Control)
        If originalSize.Width = 0 OrElse originalSize.Height = 0 Then Exit Sub
        Dim xRatio As Single = CSng(container.FindForm().ClientSize.Width / originalSize.Width)
        Dim yRatio As Single = CSng(container.FindForm().ClientSize.Height / originalSize.Height)
        If xRatio <= 0 OrElse yRatio <= 0 Then Exit Sub
        For Each c As Control In container.Controls
            Dim info As ControlInfo
            If original.TryGetValue(c, info) Then
                c.Bounds = New Rectangle(CInt(info.Bounds.X * xRatio), CInt(info.Bounds.Y * yRatio),
                                         CInt(info.Bounds.Width * xRatio), CInt(info.Bounds.Height * yRatio))
                c.Font = New Font(c.Font.FontFamily, info.FontSize * Math.Min(xRatio, yRatio), c.Font.Style)
            End If
            If c.HasChildren Then ResizeAllControls(c)
        Next
    End Sub

End Class
