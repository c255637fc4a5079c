Imports System.Management
Module Security

    Private Function GetHDDSerialNumber(ByVal drive As String) As String
        Dim hdd As ManagementObject
        Try
            For Each di As IO.DriveInfo In My.Computer.FileSystem.Drives
                If di.DriveType = IO.DriveType.Fixed Then
                    drive = di.Name
                    drive = Replace(drive, ":\", "")
                    Exit For
                Else
                    If drive = "" OrElse drive Is Nothing Then
                        drive = "C"
                    End If
                End If
            Next
            hdd = New System.Management.ManagementObject("Win32_LogicalDisk.DeviceID=""" & drive & ":""")
            hdd.Get()
            Return hdd.Item("VolumeSerialNumber").ToString()
        Catch ex As Exception
            Return "1234"
        End Try
    End Function

    Sub GetProgNum(ByRef Num As String)
        Dim myChars As Char()
        Dim temp As String = GetHDDSerialNumber("C") ' change drive if not c:
        myChars = temp.ToCharArray
        ' stick numbers together, convert letters to weird
        ' number (needs to be character-by-character because Asc of
        ' a string reads the entire string, if a char is entered,
        ' it only converts the character!)
        For Each ch As Char In myChars
            If Char.IsDigit(ch) Then
                Num = Num & ch
            ElseIf Char.IsLetter(ch) Then
                Num = Num & Asc(ch)
            End If
        Next
        Num = Replace(Num, "0", "1")
        If Len(Num) < 3 Then
            Num = "1234"
        Else
            Num = Mid(Num, 1, 2) & Mid(Num, Len(Num) - 1, 2)
        End If
    End Sub

    Sub Fibonacci(ByRef ProgNum As String)
        ' produces Fibonacci series from 
        ' the hard drive number (ProgNum)
        Dim digit1, digit2, digit3, i, total As Integer
        digit1 = Val(Mid(ProgNum, 1, 1))
        digit2 = Val(Mid(ProgNum, 2, 1))
        digit3 = Val(Mid(ProgNum, 3, 1))
        total = Val(Mid(ProgNum, 3, 2))

        For i = 1 To total - 9
            ' ensure result is single digit
            digit3 = digit1 + digit2
            If digit3 >= 10 Then digit3 = digit3 - 10
            digit1 = digit3 + digit2
            If digit1 >= 10 Then digit1 = digit1 - 10
            digit2 = digit1 + digit3
            If digit2 >= 10 Then digit2 = digit2 - 10
        Next
        ProgNum = digit3
        ProgNum = ProgNum & digit1
        ProgNum = ProgNum & digit2

        For i = 1 To total
            ' ensure result is single digit
            digit3 = digit1 + digit2
            If digit3 >= 10 Then digit3 = digit3 - 10
            digit1 = digit3 + digit2
            If digit1 >= 10 Then digit1 = digit1 - 10
            digit2 = digit1 + digit3
            If digit2 >= 10 Then
                digit2 = digit2 - 10
            End If
        Next
        ProgNum = ProgNum & Chr(digit2 + 65)
        ' add reached number
        ProgNum = ProgNum & digit3
        ProgNum = ProgNum & digit1
        ProgNum = ProgNum & digit2

    End Sub

    Sub BasicCheck(ByRef ProgNum As String)
        ' my own number check
        ' the scrambles the start date number
        Dim ProgInt, digit1, digit2, digit3, checker As Integer
        ProgInt = CInt(ProgNum)
        checker = CInt(Strings.Right(ProgNum, 1))
        ' there is a limit to the separation of the three
        ' date digits, so add 9 to avoid flipping over
        checker = checker + 9
        digit1 = CInt(Strings.Left(ProgNum, 1))
        digit1 = CInt(digit1 ^ 2 + checker)
        digit2 = CInt(Strings.Mid(ProgNum, 2, 1))
        digit2 = CInt(digit2 ^ 2 + checker)
        digit3 = CInt(Strings.Mid(ProgNum, 3, 1))
        digit3 = CInt(digit3 ^ 2 + checker)

        ProgNum = digit2 & digit1 & digit3

    End Sub

    Sub StartDateCheck()
        Dim myStartDate As DateTime
        Dim startDateAsLong As Long
        With New xmlReg(True)
            '=========== start date 1 check ==============
            Try
                startDateAsLong = .GetSetting("V4", "Start", "SD1", "0")
                myStartDate = DateTime.FromFileTime(startDateAsLong)
                If myStartDate > Today Then
                    MsgBox("Invalid start date! (" & myStartDate.ToShortDateString & ")" & vbCrLf & _
                            "Contact Landerix Pictures.", MsgBoxStyle.Critical)
                    Application.Exit()
                End If
            Catch ex As Exception
                MsgBox("Problem at SD1" & vbCrLf & ex.Message, MsgBoxStyle.Information, "Oops")
            End Try
        End With
    End Sub

    Sub FileCheck(ByVal filetocheck As String)
        Dim Network As Boolean
        ' if xml file is missing, i.e. first start-up, copy over
        ' reset UseNetwork to "false" to avoid glitch
        If IO.File.Exists(App_Path() & filetocheck) = False And _
            IO.File.Exists(AppExe_Path() & "\" & filetocheck) Then
            IO.File.Copy(AppExe_Path() & "\" & filetocheck, App_Path() & filetocheck)
            ' 3.1.11 add if statement to avoid glitch
            If filetocheck = "V4.xml" Then
                With New xmlReg(True)
                    Network = .GetSetting("V4", "Options", "UseNetwork", "False")
                    If Network = "True" Then
                        .SaveSetting("V4", "Options", "UseNetwork", "False")
                        .SaveSetting("V4", "Options", "Network", "Click here to locate network database")
                    End If
                End With
            End If
        End If
    End Sub

End Module
