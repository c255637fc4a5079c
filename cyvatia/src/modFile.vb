Module modFile

    ''' <summary>
    ''' filename needs a leading backslash, since the Temp path has no trailing separator, and .txt
    ''' is appended here.
    ''' </summary>
    Public Sub InfoFile(ByVal info As String, ByVal filename As String)
        ' Checks to see if file exists or can be created using filename
        ' then writes information to file containsing time and date 
        Dim sfile As String = My.Computer.FileSystem.SpecialDirectories.Temp & filename & ".txt" ' not all users may write at program folder level in Program Files

        ' AppendText creates a missing file. It is outside the Try, so path errors reach the
        ' caller.
        Dim objWriter As IO.StreamWriter = System.IO.File.AppendText(sfile)

        ' WriteLine adds a second line break, so every entry is followed by a blank line.
        info &= vbCrLf
        Try
            objWriter.WriteLine(info)
            objWriter.Flush()
            objWriter.Close()
        Catch ex As Exception
            MsgBox("Unable to write log file (" & filename & ")." & vbCrLf & ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Information)
        End Try

    End Sub

    Public Sub ViewInfoFile(ByVal filename As String) ' Opens File and displays to the user.

        Try
            Dim Objprocess As New Process()
            With Objprocess
                ' No .txt is added here, so the caller includes the extension.
                .StartInfo.FileName = My.Computer.FileSystem.SpecialDirectories.Temp & filename
                .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                .StartInfo.Verb = "Open"
                .Start()
                ' The form waits here until the viewer program is closed.
                .WaitForExit()
                .Close()
            End With
            Application.DoEvents()
        Catch ex As Exception
            MsgBox("Problem opening Message file." & vbCrLf & ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Exclamation)

        End Try
    End Sub

    Public Sub KillTempFiles(ByVal filename As String)
        Dim tfile As String
        With My.Computer.FileSystem
            tfile = .SpecialDirectories.Temp

            ' Checking first stops Kill from raising an error on a missing file.
            If Dir(tfile & filename) <> "" Then Kill(tfile & filename)
        End With


    End Sub

End Module
