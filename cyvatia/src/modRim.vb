Module modRim
    Public sngGuestCost As Single
    Public sngGuestWidth As Single

    Private xDefault As New xmlReg(True)    'get defauul values.xml


    Public Sub GetMolData(ByRef clRim As clRim, ByVal ID As String, ByVal perimeter As Single, Optional ByVal inner As Boolean = False)
        ID = Trim(ID)

        ' A leading "#" marks a code that carries its own price and width letter, so no database
        ' lookup is made.
        If Mid$(ID, 1, 1) = "#" Then 'get data from appcode
            AppCode(ID, clRim, inner)
            clRim.Waste = xDefault.GetSetting("User", "Options", "Waste", "10") 'get from user options

            clRim.MolId = ID

        ElseIf UCase(ID) = "GUEST" Then
            GuestMouldingData(clRim, inner)
            clRim.Waste = xDefault.GetSetting("User", "Options", "Waste", "10") 'get from user options
        Else 'get Data from database


            Dim admin As New cDatabase
            Dim dt As DataTable = admin.sqlSelect("SELECT * FROM Mouldings WHERE MolID ='" & ID.Replace("'", "''") & "'")

            ' With no table the sub leaves before Quantity is set, so the rim keeps its earlier
            ' quantity.
            If dt Is Nothing Then Exit Sub

            With dt
                ' ClRim is passed ByRef, so the caller's variable now points to this new object.
                clRim = New clRim
                clRim.MolId = .Rows(0)("MolID").ToString
                clRim.CostPerMtr = .Rows(0)("Price")
                clRim.Width = CSng(.Rows(0)("Width")) / 10

                ' A waste of 0 falls back to the user option, default "10".
                If CInt(.Rows(0)("Waste")) = 0 Then ' monitor if waste value is 0 if not data does not return correctly
                    clRim.Waste = xDefault.GetSetting("User", "Options", "Waste", "10") 'get waste from reg
                Else
                    clRim.Waste = .Rows(0)("Waste")
                End If

                clRim.Stock = .Rows(0)("Stock")
                clRim.Current = .Rows(0)("Current")

            End With
        End If

        ' Adds eight moulding widths to the perimeter, then waste as a percentage; e.g. perimeter
        ' 200, width 2.5, waste 10 gives (200 + 20) * 1.1 = 242.
        clRim.Quantity = (perimeter + (clRim.Width * 8)) * ((clRim.Waste + 100) / 100)
    End Sub


    Private Sub GuestMouldingData(ByRef rim As clRim, Optional ByVal inner As Boolean = False)
        Dim form As New GuestMol

        If inner Then form.Text = " Inner Guest Moulding"

        ' A nonzero width or cost prefills the form, with width shown at ten times its stored
        ' value.
        If rim.Width Then form.txtGWidth.Text = rim.Width * 10
        If rim.CostPerMtr Then form.txtGCost.Text = rim.CostPerMtr

        form.ShowDialog()
        form.Dispose()

        ' Stored in upper case, because MolMarkup and MolBase compare "GUEST" exactly.
        rim.MolId = "GUEST"
        ' These globals are read after the dialog closes, so whatever sets them during the dialog
        ' decides the result.
        rim.CostPerMtr = sngGuestCost
        rim.Width = sngGuestWidth
        rim.Stock = 0
        rim.Current = False
    End Sub


    Private Sub AppCode(ByVal appcode As String, ByRef rim As clRim, Optional ByVal inner As Boolean = False)
        Dim cost As Integer
        Dim Letter As String = ""
        appcode = Mid$(appcode, 2, Len(appcode)) ' strip the #

        ' Val reads only the leading digits; e.g. "45C" gives 45, so the price is (450 - 100) /
        ' 100 = 3.5.
        cost = Val(appcode)
        rim.CostPerMtr = (cost * 10 - 100) 'get price
        rim.CostPerMtr = rim.CostPerMtr / 100
        Letter = Mid(appcode, Len(appcode))

        Select Case Letter
            Case "A"
                rim.Width = 0.9
            Case "B"
                rim.Width = 1.5
            Case "C"
                rim.Width = 2
            Case "D"
                rim.Width = 2.5
            Case "E"
                rim.Width = 3.1
            Case "F"
                rim.Width = 3.6
            Case "G"
                rim.Width = 4.4
            Case "H"
                rim.Width = 5.5
            Case "J"
                rim.Width = 6.4
            Case "K"
                rim.Width = 8
            ' An unknown letter leaves the width unchanged after the message.
            Case Else
                MsgBox("Invalid Letter used (" & Letter & "), check Moulding Code.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Oops!")
        End Select
    End Sub


    Public Function CostofRim(ByVal rim As clRim) As Single
        If rim.MolId = "" Then Return 0

        Dim markup As Single = MolMarkup(rim.MolId) 'get markup as defined against the stock rim
        ' For example, 3.5 * 4 * 242 + 400 = 3788.
        CostofRim = (rim.CostPerMtr * markup * rim.Quantity) + MolBase(rim.MolId)
    End Function

    Private Function MolMarkup(ByVal id As String) As Single
        Dim mmarkup As Single = xDefault.GetSetting("User", "Frame", "MolMarkup", "4") 'get default markup
        Dim admin As cDatabase
        Dim dt As DataTable

        If Mid(id, 1, 1) = "#" Then 'crude test to see if appcode
            Return mmarkup          'use default mark up if not stock moulding
        End If

        Select Case id
            Case ""
                Return 0

            Case "GUEST"
                Return mmarkup

            Case Else                                                                               'get from database as has to be stock moulding
                admin = New cDatabase
                dt = admin.sqlSelect("SELECT MolMarkup FROM Mouldings WHERE TRIM(MolID) ='" & id.Replace("'", "''") & "'")

                If Not IsDBNull(dt.Rows(0)("MolMarkup")) Then
                    MolMarkup = dt.Rows(0)("MolMarkup")
                    ' A stored markup of 0 means no markup was set, so the default is used.
                    If MolMarkup = 0 Then MolMarkup = mmarkup   'if nothing in database then use default mark up
                Else
                    MolMarkup = mmarkup
                End If
        End Select
    End Function

    Private Function MolBase(ByVal id As String) As Integer
        Dim admin As cDatabase
        Dim dt As DataTable

        ' An empty id returns 0.
        If id = "" Then Exit Function

        Dim frameBase As Integer = xDefault.GetSetting("User", "Frame", "FrameBase", "400") 'get framebase from reg

        If Mid(id, 1, 1) = "#" Then 'if app code then don't use minimum
            Return frameBase
        ElseIf id = "GUEST" Then
            Return frameBase
        Else
            admin = New cDatabase
            dt = admin.sqlSelect("SELECT MolBase FROM Mouldings WHERE TRIM(MolID) ='" & id.Replace("'", "''") & "'")

            If Not IsDBNull(dt.Rows(0)("MolBase")) Then 'get framse base from database as have to be stock moulding
                MolBase = dt.Rows(0)("MolBase")

                If MolBase = 0 Then 'if not in database then use default
                    MolBase = frameBase
                End If
            Else
                MolBase = frameBase
            End If
        End If
    End Function

End Module
