''' <summary>
''' Shared helpers for Windows Forms screens: a Yes/No confirmation prompt, number rounding,
''' KeyPress filters, owner-drawn tab painting, a customer ListBox filled from a name-prefix query,
''' digit extraction from text and a file-lock probe. Each key filter takes a KeyPress event's args
''' and rejects a character by setting e.Handled, which stops it reaching the control. Every filter
''' lets Backspace through so editing still works. DrawTabs relies on the DrawItem event's graphics
''' and index. InitializeList relies on cDatabase.sqlSelect returning a DataTable or Nothing.
''' </summary>
Module modFormat

    Function msgExit(ByVal message As String) As Boolean
        Dim MyValue As Integer
        MyValue = MsgBox(message, MsgBoxStyle.Question + _
         MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo)
        ' Any result other than No counts as yes. DefaultButton2 makes No the default, so
        ' pressing Enter declines.
        If MyValue = MsgBoxResult.No Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Format yields a string such as "1,234.57", which is converted back to Single on assignment.
    ''' The caller's variable keeps only the rounding, so 1234.567 becomes 1234.57.
    ''' </summary>
    Sub FormatBox(ByRef sngValue As Single)

        sngValue = Format(sngValue, "#,##0.00")

    End Sub


    ''' <summary>
    ''' Char.IsLetterOrDigit decides what passes, so spaces and punctuation beep and are dropped.
    ''' </summary>
    Public Sub NoString(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar <> ControlChars.Back) Then
            If Char.IsLetterOrDigit(e.KeyChar) = False Then
                Beep()
                e.Handled = True
            End If
        End If
    End Sub


    Public Sub LetterNumSpace(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar <> ControlChars.Back) Then
            If Char.IsLetterOrDigit(e.KeyChar) = False And e.KeyChar <> " "c Then
                Beep()
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' A key is rejected only when it is outside '0' to '9' and is also not '.'.
    ''' </summary>
    Sub NumbersOnly(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar <> ControlChars.Back) Then
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> "."c Then
                Beep()
                e.Handled = True
            End If
        End If

    End Sub
    Sub NumbersNoPoint(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar <> ControlChars.Back) Then
            If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
                Beep()
                e.Handled = True
            End If
        End If

    End Sub
    Sub NumbersandSpace(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar <> ControlChars.Back) Then
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> " "c Then
                Beep()
                e.Handled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike the other filters, a space is dropped here without a Beep.
    ''' </summary>
    Sub NoSpace(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar <> ControlChars.Back) Then
            If e.KeyChar = " "c Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Digits and spaces fail Char.IsLetter, so only letters reach the control.
    ''' </summary>
    Sub OnlyLetters(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar <> ControlChars.Back) Then
            If Char.IsLetter(e.KeyChar) = False Then
                Beep()
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' FormatNumber rounds to the given places and returns a string, which is stored back into the
    ''' ByRef argument, so the caller's variable changes too. For example, 3.14159 with places 3
    ''' becomes 3.142.
    ''' </summary>
    Function FormatTo2Places(ByRef number As Single, Optional ByVal places As Integer = 2) As Single
        number = FormatNumber(number, places, TriState.True)
        FormatTo2Places = number

    End Function

    ''' <summary>
    ''' The page is looked up by e.Index and its rectangle is filled, with the text centred. For
    ''' left or right alignment the origin moves to the tab centre and is rotated 270 or 90 degrees.
    ''' The rectangle is then rebuilt around the origin with width and height swapped, so a 20x80
    ''' tab becomes x=-40, y=-10, 80x20.
    ''' </summary>
    Sub DrawTabs(ByVal e As System.Windows.Forms.DrawItemEventArgs, _
                 ByRef tab As System.Windows.Forms.TabControl)

        ' Get the Tab:
        Dim t As TabPage = tab.TabPages(e.Index)

        ' White background...
        Dim r As Rectangle = tab.GetTabRect(e.Index)
        Dim b As New SolidBrush(Color.White)

        ' ... and a royal blue foreground:
        Dim f As New SolidBrush(Color.RoyalBlue)

        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        If (e.State And DrawItemState.Selected) <> 0 Then

            ' Selected, so use the royal blue background...
            b.Color = Color.RoyalBlue

            ' ... and a yellow foreground:
            f.Color = Color.Yellow

            ' ... and make the Tab a little bigger:
            r.Inflate(2, 2)

        End If

        ' Swap L and R tab-sides?
        If tab.Alignment = TabAlignment.Left _
        Or tab.Alignment = TabAlignment.Right Then

            ' Rotation angle:
            Dim a As Single = IIf((tab.Alignment = TabAlignment.Left), 270, 90)

            ' Need to set rotate around the centre of our tab:
            Dim p As New PointF(r.Left + r.Width \ 2, r.Top + r.Height \ 2)

            ' Rotate the tab:
            e.Graphics.TranslateTransform(p.X, p.Y)
            ' The transform stays on e.Graphics until ResetTransform below, so that reset must
            ' follow the drawing.
            e.Graphics.RotateTransform(a)

            ' Set the tab up for the rotation:
            r = New Rectangle(-r.Height \ 2, -r.Width \ 2, r.Height, r.Width)

        End If

        ' Draw our new Tab:
        e.Graphics.FillRectangle(b, r)
        e.Graphics.DrawString(t.Text, e.Font, f, r, sf)

        ' Restore defaults:
        e.Graphics.ResetTransform()

        ' In .NET, Brushes must be disposed of:
        b.Dispose()
        f.Dispose()
        sf.Dispose()

    End Sub

    ''' <summary>
    ''' The list is cleared before the query. If sqlSelect returns Nothing, it stays empty and its
    ''' visibility is left unchanged.
    ''' </summary>
    Sub InitializeList(ByRef lst As System.Windows.Forms.ListBox, ByVal name As String)
        Dim dt As DataTable
        Dim strSQLSelect As String
        Dim myDB As cDatabase
        Dim i As Integer


        ' The appended "*" makes the LIKE pattern match names that begin with the given text.
        name = name + "*"

        strSQLSelect = "SELECT CUSTID, NAME, INITIAL, PHONE FROM customers WHERE NAME LIKE '" + Replace(name, "'", "''") + "' " + _
                                "ORDER BY NAME, INITIAL, CUSTID"
        lst.Items.Clear()
        myDB = New cDatabase
        dt = myDB.sqlSelect(strSQLSelect)

        If (Not (dt) Is Nothing) Then
            With dt
                For i = 0 To .Rows.Count - 1
                    ' Each row appears as CUSTID, NAME, INITIAL and PHONE separated by two spaces,
                    ' ordered by name, initial, then id.
                    lst.Items.Add(.Rows(i).Item("CUSTID").ToString + "  " _
                        + .Rows(i).Item("NAME").ToString + "  " _
                        + .Rows(i).Item("INITIAL").ToString + "  " _
                        + .Rows(i).Item("PHONE").ToString)

                Next i
            End With
            lst.Visible = True
            lst.BringToFront()


        End If

    End Sub

    ''' <summary>
    ''' Digits and points are kept in order and everything else is dropped, so "$1,234.50 USD" gives
    ''' "1234.50" and text with no digits gives "". A Nothing argument throws at ToCharArray.
    ''' </summary>
    Function GetNumberFromString(ByVal str As String) As String
        Dim strNum As String
        Dim chars() As Char
        Dim chr As Char
        chars = str.ToCharArray
        strNum = ""

        For Each chr In chars
            If Char.IsDigit(chr) Or chr = "." Then strNum = strNum & chr
        Next

        Return strNum

    End Function

    ''' <summary>
    ''' Opening for ReadWrite with FileShare.None succeeds only if no other open handle blocks it,
    ''' and Using closes it at once.
    ''' </summary>
    Function IsFileInUse(ByVal sFile As String) As Boolean
        Try
            'open the file as FileAccess.ReadWrite
            Using File As New IO.FileStream( _
              sFile, _
              IO.FileMode.Open, _
              IO.FileAccess.ReadWrite, _
              IO.FileShare.None)

                'close file
            End Using

            'catch exceptions and return True
        Catch ex As Exception
            ' Any exception counts as in use, so a missing file or a bad path also returns True.
            Return True
        End Try

        'return False by default
        Return False
    End Function
End Module
