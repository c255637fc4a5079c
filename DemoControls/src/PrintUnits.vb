Imports System.Drawing.Printing

Friend Module PrintUnits

    ''' <summary>
    ''' Mono's printer places text as if the page unit were points, whatever it is (lines and
    ''' boxes follow the unit): there, the page draws in points scaled to hundredths of an inch.
    ''' </summary>
    Friend Sub HundredthsOnMonoPrinter(ByVal g As Graphics, ByVal doc As PrintDocument)
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not doc.PrintController.IsPreview Then
            g.PageUnit = GraphicsUnit.Point
            g.ScaleTransform(0.72F, 0.72F)
        End If
    End Sub

End Module
