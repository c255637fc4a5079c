' Stands in for the desktop shell's "open" behind Process.Start (a mailto: or web link, a help PDF,
' a video, a text file: each to the program registered for it). Mono here finds xdg-open for such
' a start but does not run it, so this Process, compiled into cyvatia ahead of System's, runs
' xdg-open with the thing to open (the start command puts stubs/xdg-open first on PATH).
' Only the members the program calls; the rest go to System's Process.
Namespace Global.System.Diagnostics
    Public Class Process
        Private Shared ReadOnly Real As Type = GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process")
        Private proc As Object
        Public ReadOnly Property StartInfo As New ProcessStartInfo

        Private Shared Function Call_(ByVal name As String, ByVal target As Object, ParamArray args() As Object) As Object
            Return Real.InvokeMember(name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.GetProperty, Nothing, target, args)
        End Function

        Public Function Start() As Boolean
            Dim name As String = StartInfo.FileName
            ' A file's path comes with the code's backslashes, which only Mono's own file calls map.
            If IO.File.Exists(name) Then name = name.Replace("\"c, "/"c)
            proc = Call_("Start", Nothing, New ProcessStartInfo("xdg-open", """" & name.Replace("""", "\""") & """") With {.UseShellExecute = False})
            Return True
        End Function

        Public Shared Function Start(ByVal fileName As String) As Process
            Dim p As New Process
            p.StartInfo.FileName = fileName
            p.Start()
            Return p
        End Function

        Public Sub WaitForExit()
            Call_("WaitForExit", proc)
        End Sub

        Public Sub Close()
            Call_("Close", proc)
        End Sub

        Public ReadOnly Property ProcessName As String
            Get
                Return Call_("ProcessName", proc)
            End Get
        End Property

        Public Shared Function GetCurrentProcess() As Process
            Return New Process With {.proc = Call_("GetCurrentProcess", Nothing)}
        End Function

        Public Shared Function GetProcessesByName(ByVal name As String) As Array
            Return Call_("GetProcessesByName", Nothing, name)
        End Function
    End Class
End Namespace
