' Prices picture-framing jobs and maintains the data files behind them, as one module of shared
' routines and state. A size enters through Convert, which stores it in centimetres in the shared
' sngX and sngY and calls AreaPerimeter to fill sngArea and sngPerimeter. MountPrice, GlassPrice,
' SundriesPrice and RimCost2 read those fields, so Convert must run before them. TotalPrice then
' combines their results, which stay in hundredths of the currency unit until TotalPrice divides
' by 100. Labels and rates come from the xSetting store as name/value rows, and a value may carry
' a base cost after a comma. The rest handles the .mdb database file: import, export, backup,
' sample and first-run loads, copies sent to the Recycle Bin, and DbUpgradeCheck, which brings an
' older schema and settings format up to date after a file is swapped in.
Imports System.Data.OleDb
Imports System.Security.AccessControl
Imports System.IO
Imports Microsoft.Win32

Module Common

    ''' <summary>
    ''' Sets a printed page's unit to points. Mono's preview places text in hundredths of an inch
    ''' whatever the page unit (lines follow the unit): there, it draws in hundredths scaled to
    ''' points.
    ''' </summary>
    Public Sub PointUnits(ByVal g As Graphics, ByVal doc As Printing.PrintDocument)
        g.PageUnit = GraphicsUnit.Point
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso doc.PrintController.IsPreview Then
            g.PageUnit = GraphicsUnit.Display
            ' A length of 72 points scales to 100 hundredths of an inch, so a one-inch line prints
            ' one inch in both cases.
            g.ScaleTransform(100 / 72, 100 / 72)
        End If
    End Sub
    ''' <summary>
    ''' Each label array holds rows of name/value pairs from the settings store. Column 0 is the
    ''' label shown in a combo, and column 1 is its rate text, which may carry a base cost after a
    ''' comma. The mount, glass and sundries routines set their array back to Nothing when done,
    ''' while StaffLabels leaves arStaff filled.
    ''' </summary>
    Friend arMountLabels As Array
    Friend arGlassLabels As Array
    Friend arSundLabels As Array
    Friend arStaff As Array
    ''' <summary>
    ''' One settings object shared by every routine here. GetSetting calls pass a section, a key, a
    ''' name and a fallback value, and SaveSetting writes a value under the same path.
    ''' </summary>
    Friend xSetting As New xmlReg(True)

    ''' <summary>
    ''' Outer and inner moulding records. RimCost2 refills them through GetMolData, and Quantity
    ''' reads them afterwards, so Quantity reports on the mouldings of the last costing.
    ''' </summary>
    Public cRimOut As New clRim
    Public cRimIn As New clRim

    ''' <summary>
    ''' Area and perimeter of the current size in centimetres (square centimetres for the area).
    ''' Only AreaPerimeter writes them, and the mount, glass, sundries and moulding pricing all read
    ''' them.
    ''' </summary>
    Friend sngArea As Single
    Friend sngPerimeter As Single

    ''' <summary>
    ''' Refills the combo from the Mounts settings and passes the first label back through text so
    ''' the caller can show a default. When the settings give no array, the combo is left empty and
    ''' text is unchanged.
    ''' </summary>
    Public Sub MountLabels(ByRef cbo As ComboBox, ByRef text As String)
        Dim intCount As Integer
        cbo.Items.Clear()
        arMountLabels = xSetting.GetAllSettings("User", "Mounts")
        If IsArray(arMountLabels) = True Then
            For intCount = LBound(arMountLabels, 1) To UBound(arMountLabels, 1)
                cbo.Items.Add(arMountLabels(intCount, 0))
            Next
            text = arMountLabels(0, 0).ToString
            arMountLabels = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as MountLabels, reading the Glass section.
    ''' </summary>
    Public Sub GlassLabels(ByRef cbo As ComboBox, ByRef text As String)

        Dim intCount As Integer
        cbo.Items.Clear()
        arGlassLabels = xSetting.GetAllSettings("User", "Glass")
        If IsArray(arGlassLabels) = True Then
            For intCount = LBound(arGlassLabels, 1) To UBound(arGlassLabels, 1)
                cbo.Items.Add(arGlassLabels(intCount, 0))
            Next
            text = arGlassLabels(0, 0).ToString
            arGlassLabels = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Unlike the mount and glass versions, this sets the combo's own Text to the first sundry
    ''' instead of passing it back through a parameter.
    ''' </summary>
    Public Sub SundriesLabels(ByRef cbo As ComboBox)
        Dim intCount As Integer
        cbo.Items.Clear()
        arSundLabels = xSetting.GetAllSettings("User", "Sundries")
        If IsArray(arSundLabels) = True Then
            For intCount = LBound(arSundLabels, 1) To UBound(arSundLabels, 1)
                cbo.Items.Add(arSundLabels(intCount, 0))
            Next
            cbo.Text = arSundLabels(0, 0).ToString
            arSundLabels = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Fills the staff combo and passes the first name back through text. arStaff stays populated
    ''' after the call.
    ''' </summary>
    Public Sub StaffLabels(ByRef cbo As ComboBox, ByRef text As String)
        Dim intCount As Integer
        cbo.Items.Clear()
        arStaff = xSetting.GetAllSettings("User", "Staff")
        If IsArray(arStaff) = True Then
            For intCount = LBound(arStaff, 1) To UBound(arStaff, 1)
                cbo.Items.Add(arStaff(intCount, 0))
            Next
            text = arStaff(0, 0).ToString
        End If
    End Sub

    Public Sub SizeWarning()
        AreaPerimeter()
        ' Stock limits are stored in tenths of a centimetre, so the defaults 1016 and 812 become
        ' 101.6 by 81.2 cm, matching the centimetre units of sngX and sngY.
        Dim xSmall As Single = Val(xSetting.GetSetting("User", "Options", "WarnX", "1016"))
        xSmall = xSmall / 10
        Dim ySmall As Single = Val(xSetting.GetSetting("User", "Options", "WarnY", "812"))
        ySmall = ySmall / 10
        Dim xBig As Single
        Dim yBig As Single
        ' Orders the two limits so that xBig is the long side, whichever order they were saved in.
        If xSmall > ySmall Then
            xBig = xSmall
            yBig = ySmall
        Else
            xBig = ySmall
            yBig = xSmall
        End If
        ' And binds tighter than Or, so this warns when either side exceeds the long limit, or
        ' when both sides exceed the short one. With the defaults, 90 by 85 warns because both
        ' sides are over 81.2, while 100 by 50 does not.
        If sngX > xBig Or sngY > xBig Or sngY > yBig And sngX > yBig Then
            MsgBox("Oversize Mount/Glass?  ", MsgBoxStyle.Question, "Check Stock")
        End If
    End Sub

    Public Sub Measurement(ByRef rdoI As RadioButton, ByRef rdoC As RadioButton, ByRef rdoM As RadioButton)
        Dim strSize As String
        strSize = xSetting.GetSetting("User", "Options", "Measurement", "Inches")
        ' strSizeMode is the unit that ConvertSize converts from, so it has to match the radio
        ' button checked here.
        strSizeMode = strSize
        Select Case strSize
            Case "Inches"
                rdoI.Checked = True
                rdoI.TabStop = False
            Case "Cm"
                rdoC.Checked = True
                rdoC.TabStop = False
            Case "Mm"
                rdoM.Checked = True
                rdoM.TabStop = False
        End Select
    End Sub
    Public Sub Convert(ByVal checked As Integer, ByVal X As Single, ByVal Y As Single)
        ' checked selects the entry unit: 1 inches, 2 millimetres, 3 centimetres. Any other value
        ' leaves sngX and sngY as they were but still recomputes area and perimeter from them.
        Select Case checked
            Case 1 'inches
                ' Example: 10 by 8 inches becomes 25.4 by 20.32 cm, which gives an area of 516.13
                ' and a perimeter of 91.44 once AreaPerimeter runs.
                sngX = X * 2.54
                sngY = Y * 2.54
            Case 2 'mm
                sngX = X / 10
                sngY = Y / 10
            Case 3 'cm
                sngX = X
                sngY = Y
        End Select
        'Call Change routine
        AreaPerimeter()
    End Sub

    ''' <summary>
    ''' True flags a side under 10 in whatever unit the caller passes. Otherwise the function ends
    ''' without a Return and yields the Boolean default, False.
    ''' </summary>
    Public Function EnteredSizeCheck(ByVal X As Single, ByVal Y As Single) As Boolean
        If X < 10 Or Y < 10 Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Perimeter is the full outline, 2X plus 2Y. Sundries priced per length and the moulding
    ''' costing build on it.
    ''' </summary>
    Public Sub AreaPerimeter()
        sngArea = sngX * sngY
        sngPerimeter = (sngX * 2) + (sngY * 2)
    End Sub

    ''' <summary>
    ''' Costs the outer moulding plus an optional inner one and writes any stock warnings to the
    ''' optional label. Returns 0 when a moulding record comes back as Nothing.
    ''' </summary>
    Public Function RimCost2(ByVal mol1 As TextBox, ByVal mol2 As TextBox, ByVal number As NumericUpDown, Optional ByVal lowstock As Label = Nothing) As Single
        Dim intLowStock As Integer
        Dim sngRimPerimeter As Single
        sngRimPerimeter = sngPerimeter
        Dim strStockMessage As String = ""
        ' The low-stock threshold applies only in Premier mode, with a default of 3. A threshold
        ' of 0 turns off every low-stock message below.
        If strProgMode = "Premier" Then
            intLowStock = Val(xSetting.GetSetting("User", "Options", "LowStock", "3"))
        Else
            intLowStock = 0
        End If
        ' With a second (inner) moulding, its record is loaded first and four of its widths are
        ' added to the running perimeter. The outer moulding is loaded afterwards, so it is costed
        ' around the inner one.
        If mol2.Text <> "" Then
            GetMolData(cRimIn, mol2.Text, sngRimPerimeter, True)
            If cRimIn Is Nothing Then
                Return 0
            End If
            sngRimPerimeter += cRimIn.Width * 4
        End If
        ' The outer record is loaded even when mol1 is empty, because the emptiness test comes
        ' after this call.
        GetMolData(cRimOut, mol1.Text, sngRimPerimeter, False)

        If mol1.Text <> "" Then
            If cRimOut Is Nothing Then
                Return 0
            End If
            ' IDs starting with # skip every stock message.
            If Mid(mol1.Text, 1, 1) <> "#" Then
                'Check stock levels
                If cRimOut.Stock < intLowStock And intLowStock <> 0 Then
                    strStockMessage = "Low stock (Moulding ID - " & cRimOut.MolId & ")! "
                End If
                'Check stock levels
                If mol2.Text <> "" And cRimIn.Stock < intLowStock And intLowStock <> 0 Then
                    strStockMessage = strStockMessage & "Low stock (Moulding ID - " & cRimIn.MolId & ")!"
                End If
                ' This assigns rather than appends, so a not-stocked outer moulding replaces any
                ' low-stock text built above. A GUEST entry below replaces everything.
                If cRimOut.Current = False Then
                    strStockMessage = "Moulding " & cRimOut.MolId & " is not stocked. "
                End If
                If mol2.Text <> "" And cRimIn.Current = False Then
                    strStockMessage = strStockMessage & "Moulding " & cRimIn.MolId & " is not stocked."
                End If
                If mol1.Text = "GUEST" Or mol2.Text = "GUEST" Then
                    strStockMessage = "'Guest' moulding will need to be ordered."
                End If
            End If
            ' An empty mol1 leaves the label untouched but still returns the summed rim cost.
            If lowstock IsNot Nothing Then
                lowstock.Text = strStockMessage
            End If
        End If
        Return CostOfRim(cRimOut) + CostOfRim(cRimIn)
    End Function

    ''' <summary>
    ''' Returns True when the moulding's Notes are null or do not contain DISCONTINUED in any letter
    ''' case, and False when they do. When sqlSelect gives Nothing, no Return runs and the result is
    ''' the Boolean default, False.
    ''' </summary>
    Public Function DeletedMol(ByVal Mol As String) As Boolean
        Dim cData As New cDatabase
        Dim dt As DataTable
        ' Doubling apostrophes keeps an ID such as A'B inside the quoted SQL string.
        dt = cData.sqlSelect("SELECT Notes FROM Mouldings WHERE TRIM(MolID) =" & "'" & Replace(Mol, "'", "''") & "'")
        If dt IsNot Nothing Then
            If IsDBNull(dt.Rows(0).Item("Notes")) Then
                Return True
            End If
            If InStr(UCase(dt.Rows(0).Item("Notes").ToString), "DISCONTINUED") = 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Existence test: True whenever sqlSelect returns a table for the trimmed ID, and False when
    ''' it gives Nothing.
    ''' </summary>
    Public Function MouldingInDatabase(ByVal Mol As String) As Boolean
        'REPLACED with cDatabase
        Dim cData As New cDatabase
        Dim dt As DataTable
        dt = cData.sqlSelect("SELECT MolID FROM Mouldings WHERE TRIM(MolID) =" & "'" & Replace(Mol, "'", "''") & "'")
        If dt Is Nothing Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Prices the mount chosen in the combo from its rate and base cost, scaled by the current
    ''' area.
    ''' </summary>
    Public Sub MountPrice(ByVal cbo As ComboBox, ByRef mtprice As Single)
        Dim intCount As Integer
        Dim intBase As Integer
        Dim sngVal As Single
        arMountLabels = xSetting.GetAllSettings("User", "Mounts")
        If cbo.Text = "None" Then
            mtprice = 0
            Exit Sub
        End If
        If IsArray(arMountLabels) = True Then
            For intCount = LBound(arMountLabels, 1) To UBound(arMountLabels, 1)
                If arMountLabels(intCount, 0).ToString = cbo.Text Then
                    ' Val reads only the leading number, so a stored value of 0.5,200 gives a rate
                    ' of 0.5. FindBase takes the base from the same text into intBase.
                    sngVal = Val(arMountLabels(intCount, 1))
                    FindBase((arMountLabels(intCount, 1)), intBase)
                    Exit For
                End If
            Next
            ' The price is rate times area plus base, in hundredths of the currency unit
            ' (TotalPrice divides by 100). Example: 0.5 × 516.13 + 200 = 458.06. A label with no
            ' match leaves rate and base at zero, so the price is 0.
            mtprice = (sngVal * sngArea) + intBase
            arMountLabels = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same calculation as MountPrice, run against the Glass settings.
    ''' </summary>
    Public Sub GlassPrice(ByVal cbo As ComboBox, ByRef glprice As Single)
        Dim intCount As Integer
        Dim intBase As Integer
        Dim sngVal As Single
        arGlassLabels = xSetting.GetAllSettings("User", "Glass") 'reads from registry
        If cbo.Text = "None" Then
            glprice = 0
            Exit Sub
        End If
        If IsArray(arGlassLabels) = True Then
            For intCount = LBound(arGlassLabels, 1) To UBound(arGlassLabels, 1)
                If arGlassLabels(intCount, 0).ToString = cbo.Text Then ' = arRegLabels to give glass type
                    sngVal = Val(arGlassLabels(intCount, 1))
                    FindBase((arGlassLabels(intCount, 1)), intBase) ' see if base cost needs applying
                    Exit For
                End If
            Next
            glprice = (sngVal * sngArea) + intBase
            arGlassLabels = Nothing
        End If
    End Sub

    Public Sub SundriesPrice(ByVal lst As ListBox, ByRef sdprice As Single)
        arSundLabels = xSetting.GetAllSettings("User", "Sundries") ' want to find description from registry
        Dim intBase As Integer
        Dim intCount As Integer
        Dim sngVal As Single
        Dim strType As String

        sdprice = 0
        ' Each list item is matched by name against the Sundries settings. An unmatched item adds
        ' nothing, because sngVal is reset to zero after each item.
        For i As Integer = 0 To lst.Items.Count - 1
            If IsArray(arSundLabels) = True Then
                For intCount = LBound(arSundLabels, 1) To UBound(arSundLabels, 1)
                    If arSundLabels(intCount, 0).ToString = lst.Items.Item(i).ToString Then
                        sngVal = Val(arSundLabels(intCount, 1))
                        FindBase(arSundLabels(intCount, 1).ToString, intBase)
                        strType = arSundLabels(intCount, 1).ToString
                        ' The last character of the stored value picks the basis: A multiplies by
                        ' area and P by perimeter. Any other ending leaves Val of the text as a
                        ' flat amount with no base added. Example: 0.2P with a base of 50 on a
                        ' 91.44 cm perimeter gives 0.2 × 91.44 + 50 = 68.29.
                        If Right(strType, 1) = "A" Then
                            sngVal = sngVal * sngArea + intBase
                        ElseIf Right(strType, 1) = "P" Then
                            sngVal = sngVal * sngPerimeter + intBase
                        End If
                    End If
                Next
            Else
                Exit Sub
            End If
            sdprice += sngVal
            sngVal = 0
        Next 'list items
        ' sngExCost is in whole currency units, so multiplying by 100 brings it into the
        ' hundredths used by the other prices.
        sdprice += (sngExCost * 100)
        arSundLabels = Nothing
    End Sub
    ''' <summary>
    ''' Combines the four component prices, applies the discount and tax, and returns the total in
    ''' currency units rounded to two places.
    ''' </summary>
    Public Function TotalPrice(ByVal frame As Single, ByVal mount As Single, ByVal glass As Single, _
    ByVal sundries As Single, ByVal nud As NumericUpDown, ByRef txt As TextBox) As Single

        Dim strAddInfo As String = ""
        Dim sngTotal As Single = 0 ' setting total once again to fix double entries
        Dim sngTax As Single
        Dim sngDiscount As Single
        TaxPercent(sngTax) ' grabbing tax %
        sngTotal = frame + mount + glass + sundries
        ' The discount applies only while the control is visible, as a percentage of the pre-tax
        ' sum.
        If nud.Visible = True Then
            sngDiscount = nud.Value 'does not allow "." - period should be in numericup-down actions
            sngDiscount = (sngDiscount * sngTotal) / 100
            sngTotal -= sngDiscount
        End If
        ' Tax is added after the discount, and the whole is then divided by 100 to turn hundredths
        ' into currency units. Example: a sum of 7500 with 10% off gives 6750, 20% tax adds 1350,
        ' and the result is 81.00.
        If TaxReg() = True Then
            sngTax = (sngTax * sngTotal) / 100
            sngTotal = (sngTotal + sngTax) / 100
        Else
            sngTotal = sngTotal / 100
        End If
        Return FormatTo2Places(sngTotal, 2)
    End Function

    ''' <summary>
    ''' Adds the combo's selection to the sundries list, refusing duplicates, and for Extra Cost
    ''' asks for an amount through a dialog.
    ''' </summary>
    Public Sub SundriesList(ByVal cbo As ComboBox, ByRef lst As ListBox)
        Dim intCount As Integer
        Dim strNew As String = ""
        Dim strExist As String = ""
        If cbo.SelectedItem Is Nothing OrElse cbo.SelectedItem.ToString = "Choose" Then
            Exit Sub
        End If
        strNew = cbo.SelectedItem.ToString
        For intCount = 0 To lst.Items.Count - 1
            strExist = lst.Items.Item(intCount).ToString
            ' Extra-cost entries carry their amount in the list text. Reducing them to Extra Cost
            ' lets them match the combo choice in the duplicate test.
            If Left(strExist, 10) = "Extra cost" Then ' to remove the cost part of any extra cost marks already added
                strExist = "Extra Cost"
            End If
            If strNew = strExist Then ' then item already in list
                MsgBox("You have already selected this item.   ", MsgBoxStyle.Information, Nothing)
                Exit Sub
            End If
        Next
        Select Case cbo.Text
            Case "Extra Cost"
                'Call an extra form (hidden, can unhide if something wrong)
                Dim frm As New frmExCost
                Dim sngExtra As Single
                Dim sngTax As Single

                frm.StartPosition = FormStartPosition.CenterParent
                frm.ShowDialog()
                ' A zero sngExCost after the dialog closes adds no line.
                If sngExCost = 0 Then
                    frm.Dispose()
                    frm = Nothing
                    Exit Sub
                Else
                    If frm.txtExCost.Text = "" Then
                    Else
                        ' The line amount is the unit cost times the count from the dialog. When
                        ' the tax box is ticked, tax is taken out. Example: 12 entered with 20%
                        ' tax gives 12 × 100 / 120 = 10.
                        sngExtra = CSng(frm.txtExCost.Text) * frm.nudTimes.Value
                        If frm.chkTax.Checked = True Then
                            TaxPercent(sngTax)
                            sngExtra *= 100 / (sngTax + 100)
                        End If
                        If frm.txtReason.Text = "" Then
                            lst.Items.Add("Extra cost of " & FormatCurrency(sngExtra, , TriState.True, TriState.False))
                        Else
                            lst.Items.Add(frm.txtReason.Text & " " & FormatCurrency(sngExtra, , TriState.True, TriState.False))
                            ' strExCostDesc keeps the reason only when one was typed.
                            strExCostDesc = frm.txtReason.Text
                        End If
                    End If
                End If
                frm.Dispose()
                frm = Nothing
            Case "None"
                Exit Sub 'option to remove sundry added by mistake
            Case Else
                ' Ordinary sundries go straight in, and the combo is reset to its Choose prompt,
                ' which the guard at the top ignores.
                lst.Items.Add(cbo.SelectedItem)
                cbo.Text = "Choose"
        End Select
    End Sub

    ''' <summary>
    ''' Returns False when sunditem matches a combo entry, that is, an ordinary sundry. Returns True
    ''' otherwise, since extra-cost lines carry an amount and so do not match a combo entry.
    ''' </summary>
    Public Function RemoveExCost(ByVal cbo As ComboBox, ByVal sunditem As String) As Boolean
        Dim intCount As Integer
        Dim NewStr As String
        For intCount = 0 To cbo.Items.Count - 1
            NewStr = cbo.Items(intCount)
            If NewStr = sunditem Then
                Return False 'Not removed ExCost
            End If
        Next
        Return True 'Removed extra cost
    End Function

    ''' <summary>
    ''' Reads Quantity from the moulding records left by the last RimCost2, divides it by 100 and
    ''' multiplies by the frame count. The result goes into the shared strMessage before the
    ''' Breakdown dialog opens. Example: a Quantity of 250 for 3 frames gives 7.50 metres.
    ''' </summary>
    Public Sub Quantity(ByVal num As Integer, ByVal mol2 As String)
        Dim frm As Form = Nothing
        frm = New Breakdown
        Dim strQty As String = ""
        Dim sngRimQty As Single
        Dim sngRimQty2 As Single
        If Val(num) = 1 Then
            strQty = "(" & num & " frame)"
        Else
            strQty = "(" & num & " frames)"
        End If
        If mol2 <> "" Then
            sngRimQty = cRimOut.Quantity / 100 ' remove %
            sngRimQty = sngRimQty * Val(num)
            sngRimQty2 = cRimIn.Quantity / 100 ' remove %
            sngRimQty2 = sngRimQty2 * Val(num)
            strMessage = "At least " & FormatTo2Places(sngRimQty, 2) & " metres of outer moulding will be needed." & vbCrLf & _
            "and at least " & FormatTo2Places(sngRimQty2, 2) & " metres of 2nd (inner) moulding will be needed." & vbCrLf & strQty
        Else
            sngRimQty = cRimOut.Quantity / 100 ' remove %
            sngRimQty = sngRimQty * Val(num)
            strMessage = vbCrLf & "At least " & FormatTo2Places(sngRimQty, 2) & " metres of moulding will be needed." & vbCrLf & strQty
        End If
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog()
    End Sub

    Public Sub Backup(ByRef Ok As Boolean)
        Dim strPath As String = ""
        Dim blnNetwork As Boolean
        ' The default text doubles as a not-set marker. While it is still stored, or while the
        ' database is networked, no copy is made and Ok comes back True.
        strPath = xSetting.GetSetting("V4", "Options", "Backup", "Click here to set automatic backup path.")
        blnNetwork = xSetting.GetSetting("V4", "Options", "UseNetwork", "False")
        If strPath <> "Click here to set automatic backup path." And blnNetwork = False Then
            If System.IO.Directory.Exists(strPath) = False Then
                Dim intBack As Integer
                intBack = MsgBox("Unable to find Backup location" & vbCrLf & "Continue to close program?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Oops!")
                ' Ok becomes False only on No; Yes carries on into the copy although the folder was
                ' not found.
                If intBack = MsgBoxResult.No Then
                    Ok = False
                    Exit Sub
                End If
            End If
            Try
                Dim dbfile As String
                Dim blnLetterHeadImg As Boolean
                dbfile = DBPath()
                ' The database is saved as V3.mdb whatever name DBPath returns, alongside User.xml
                ' from the data folder. The letterhead is copied only when it is enabled and the
                ' file exists.
                FileCopy(dbfile, strPath & "\V3.mdb")
                FileCopy(App_Path() & "User.xml", strPath & "\User.xml")
                blnLetterHeadImg = xSetting.GetSetting("User", "Print", "LetterHeadImg", "false")
                If blnLetterHeadImg = True Then
                    Dim letterhead As String
                    letterhead = App_Path() & "letterhead.bmp"
                    If File.Exists(letterhead) = True Then
                        FileCopy(App_Path() & "letterhead.bmp", strPath & "\letterhead.bmp")
                    End If
                End If
                ' LastBackup is stamped only after every copy above has succeeded.
                xSetting.SaveSetting("V4", "Options", "LastBackup", Now.ToString)
                Ok = True
            Catch ex As Exception
                Dim intDBFile As Integer
                intDBFile = MsgBox("Unable to backup database file. " & vbCrLf & ex.Message & vbCrLf & "Continue to close program?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Oops!")
                If intDBFile = MsgBoxResult.No Then
                    Ok = False
                Else
                    Ok = True
                End If
            End Try
        Else
            Ok = True
        End If
    End Sub

    ''' <summary>
    ''' Sends the current database through RecycleDb, then copies the blank database from the
    ''' program's NewV3 folder into the data folder.
    ''' </summary>
    Public Sub FreshV3()
        Dim dbfilefrom As String = AppExe_Path() & "\NewV3\V3.mdb"
        Dim dbfileto As String = App_Path() & "V3.mdb"
        Try
            RecycleDb() 'recycles any existing database
            FileCopy(dbfilefrom, dbfileto) ' copies in new database
            MsgBox("New (blank) V3 Database successfully imported." & vbCrLf & _
            "A copy of the old Database has been placed in the Recycle Bin.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Error in importing V3 Database." & vbCrLf & _
            ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub LoadSampleDB()
        'Gen Procedure to load a sample V3
        Dim intOK As Integer
        ' Cancel is the default button, so pressing Enter leaves the database alone.
        intOK = MsgBox("Existing database file will be overwritten." & vbCrLf & "Continue?", _
        MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, " ! With Care !")
        If intOK = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Try
            Dim dbfilefrom As String
            Dim dbfileto As String
            ' The old file is recycled before the sample overwrites it, and DbUpgradeCheck then
            ' runs on the copied sample.
            RecycleDb() 'recycles any existing database
            dbfileto = App_Path() & "\V3.mdb"
            dbfilefrom = AppExe_Path() & "\FirstValues\V3.mdb"
            FileCopy(dbfilefrom, dbfileto) 'copies in demo database
            'Update database structure - in case Sample is older
            DbUpgradeCheck()
            MsgBox("Sample Database loaded." & vbCrLf & _
            "A copy of the old Database has been placed in the Recycle Bin.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Unable to load sample Database." & vbCrLf & ex.Message & vbCrLf & _
            ex.Source)
        End Try
    End Sub

    Public Sub LoadSampleValues()
        'Gen Procedure to load a sample User.xml
        Dim intOK As Integer
        ' Cancel is the default button here too.
        intOK = MsgBox("Existing Labels/Values file will be overwritten." & vbCrLf & "Continue?", _
        MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, " ! With Care !")
        If intOK = MsgBoxResult.Cancel Then ' user clicked CANCEL
            Exit Sub
        End If
        Try
            Dim dbfilefrom As String
            Dim dbfileto As String
            dbfileto = App_Path() & "\User.xml"
            dbfilefrom = AppExe_Path() & "\FirstValues\User.xml"
            ' Only the settings file is replaced, and no recycled copy is made first, unlike the
            ' database loaders.
            FileCopy(dbfilefrom, dbfileto)
            MsgBox("Sample Labels/Values loaded.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Unable to load sample Labels/Values." & vbCrLf & ex.Message & vbCrLf & _
            ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a HowTo video through the shell's Open verb, so the player is whichever program is
    ''' associated with the file type. Close releases the Process object without ending the player.
    ''' </summary>
    Public Sub PlayWMV(ByVal file As String)
        Dim proc As New Process()
        Try
            With proc
                .StartInfo.FileName = AppExe_Path() & "\HowTo\" & file
                .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                .StartInfo.Verb = "Open"
                .Start()
                .Close()
            End With
        Catch ex As Exception ' no app to play 
            MsgBox("Problem opening HowTo file." & vbCrLf & _
        "Check you have a Media-Player able to play .wmv files." & vbCrLf & _
        ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Same as PlayWMV, with the message naming .mp4 files.
    ''' </summary>
    Public Sub PlayMP4(ByVal file As String)
        Dim proc As New Process()
        Try
            With proc
                .StartInfo.FileName = AppExe_Path() & "\HowTo\" & file
                .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                .StartInfo.Verb = "Open"
                .Start()
                .Close()
            End With
        Catch ex As Exception ' no app to play 
            MsgBox("Problem opening HowTo file." & vbCrLf & _
        "Check you have a Media-Player able to play .mp4 files." & vbCrLf & _
        ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the database with a file the user picks, after table checks and a date comparison,
    ''' and then upgrades its schema.
    ''' </summary>
    Public Sub ImportDb2()
        'Don't want to trash an existing database by accident
        Dim strImport As String = ""
        Dim dbfilefrom As String
        Dim currDate As String
        Dim newDate As String
        Dim Ok As Integer
        Dim fInfo As FileInfo
        ' blnNetwork is a shared flag. Here it is reloaded only to warn, and the import continues
        ' either way.
        blnNetwork = xSetting.GetSetting("V4", "Options", "UseNetwork", "false")
        If blnNetwork = True Then
            MsgBox("The program is using a networked database." & vbCrLf & _
            "Are you importing to the correct place?", MsgBoxStyle.Information, "Note!")
        End If
        Dim odgImport As New OpenFileDialog
        With odgImport
            .DefaultExt = ".mdb"
            .FileName = "V3"

            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            .AddExtension = True
            .Filter = "Access database file (.mdb)|*.mdb"
        End With
        If odgImport.ShowDialog() = DialogResult.Cancel Then Exit Sub
        SetAllCursors(Cursors.WaitCursor)
        Cursor.Current = Cursors.WaitCursor 'in case set earlier
        Application.DoEvents()
        dbfilefrom = odgImport.FileName
        'Add a check database file here
        If CheckDBfile(dbfilefrom, "Mouldings") = False Then
            MsgBox("Selected file does not contain 'Mouldings' table.", MsgBoxStyle.Exclamation, "Oops")
        End If
        If CheckDBfile(dbfilefrom, "Customers") = False Then
            MsgBox("Selected file does not contain 'Customers' table.", MsgBoxStyle.Exclamation, "Oops")
        End If
        If CheckDBfile(dbfilefrom, "MountBd") = False Then
            MsgBox("Selected file does not contain 'MountBd' table.", MsgBoxStyle.Exclamation, "Oops")
        End If
        If CheckDBfile(dbfilefrom, "WorkTickets") = False Then
            MsgBox("Selected file does not contain 'WorkTickets' table.", MsgBoxStyle.Exclamation, "Oops")
        End If
        Cursor.Current = Cursors.Default
        SetAllCursors(Cursors.Default)
        fInfo = New FileInfo(odgImport.FileName)
        Dim dbfileto As String = App_Path() & "V3.mdb"
        ' Shows both modification times so the user can tell which copy is newer. FileDateTime
        ' needs the current V3.mdb to exist in the data folder.
        currDate = FileDateTime(dbfileto).ToString
        newDate = fInfo.LastWriteTime.ToLocalTime
        Ok = MsgBox("New database file has been checked." & vbCrLf & _
        "The existing Database was last modified - " & currDate & vbCrLf & _
        "The new Database was last modified - " & newDate & vbCrLf & "Import new Database?", _
        MsgBoxStyle.Information Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Careful !")
        If Ok = MsgBoxResult.No Then
            'user clicked no
            odgImport.Dispose()
            Exit Sub
        End If
        Application.DoEvents()
        ' If the old database cannot be recycled, the user may still overwrite it without a copy.
        If RecycleDb() = False Then
            Ok = MsgBox("Unable to send old Database file to Recycle Bin" & vbCrLf & _
            "Continue without a backup copy?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Careful!")
            If Ok = MsgBoxResult.No Then
                odgImport.Dispose()
                Exit Sub
            End If
        End If
        Try
            'Existing one already sent to recycle bin
            fInfo.CopyTo(App_Path() & "V3.mdb", True)
            'Update database structure for older copies of v3 (from original or from demo)
            'check for existence of any fields that should be found in a working database
            DbUpgradeCheck()
            MsgBox("Database successfully imported from - " & vbCrLf & fInfo.FullName & _
            vbCrLf & "A copy of the old Database has been placed in the Recycle Bin." _
            , MsgBoxStyle.Information)
            xSetting.SaveSetting("V4", "Archive", "Zeroed", "0") ' so that if the library needed zeroing, we don't have to do it twice 
        Catch ex As Exception
            MsgBox("Error in importing Database." & vbCrLf & ex.Message & vbCrLf & _
            ex.Source, MsgBoxStyle.Exclamation)
        Finally
            odgImport.Dispose()
        End Try
    End Sub

    Public Sub ExportDb()
        Dim sfgExport As New SaveFileDialog
        With sfgExport
            .DefaultExt = ".mdb"
            .FileName = "V3"

            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            .AddExtension = True
            .Filter = "Access database file .mdb | *.mdb"
        End With
        Try
            ' Closes the shared connection before copying so that the database file is not held
            ' open.
            CloseConnection(cnnV3)
            If sfgExport.ShowDialog() = DialogResult.Cancel Then
                sfgExport.Dispose()
                Exit Sub
            End If
            Dim dbfileto As String
            dbfileto = DBPath()
            Application.DoEvents()
            My.Computer.FileSystem.CopyFile _
            (dbfileto, sfgExport.FileName, True)
            MsgBox("Database successfully exported to -  " & vbCrLf & sfgExport.FileName & _
            vbCrLf & "From -" & vbCrLf & dbfileto, MsgBoxStyle.Information)
            sfgExport.Dispose()
        Catch ex As Exception 'V3.mdb is already in use
            ' V3.ldb is the lock file Jet keeps beside an open database. When it exists, pooled
            ' connections are released so that a second attempt can succeed.
            If File.Exists(App_Path() & "V3.ldb") = True Then
                Try
                    OleDbConnection.ReleaseObjectPool() 'close previous open connections
                    MsgBox("Problem exporting Database" & vbCrLf & "Please try again.", MsgBoxStyle.Information)
                Catch ex2 As Exception
                    MsgBox("Error in exporting Database" & vbCrLf & ex.Message & vbCrLf & ex.Source, _
                    MsgBoxStyle.Exclamation)
                End Try
            Else
                MsgBox("Error in exporting Database" & vbCrLf & ex.Message & vbCrLf & ex.Source, _
                MsgBoxStyle.Exclamation)

            End If

        End Try
    End Sub

    ''' <summary>
    ''' position is Start, Last, SingleRecord or anything else, which means a middle record.
    ''' Matching is case-sensitive, so an unknown string enables all four buttons.
    ''' </summary>
    Public Sub NavButtons(ByVal position As String, ByRef bFirst As GradedButton.GradedButton, ByRef bBack As GradedButton.GradedButton, ByRef bNext As GradedButton.GradedButton, ByRef bLast As GradedButton.GradedButton)
        Select Case position
            Case "SingleRecord"
                bFirst.Enabled = False
                bBack.Enabled = False
                bNext.Enabled = False
                bLast.Enabled = False
            Case "Start"
                bFirst.Enabled = False
                bBack.Enabled = False
                bNext.Enabled = True
                bLast.Enabled = True
            Case "Last"
                bFirst.Enabled = True
                bBack.Enabled = True
                bNext.Enabled = False
                bLast.Enabled = False
            Case Else
                bFirst.Enabled = True
                bBack.Enabled = True
                bNext.Enabled = True
                bLast.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Stops at the last row. With an empty table, Rows.Count - 1 is -1 and row is unchanged.
    ''' </summary>
    Public Sub NextRecord(ByRef row As Integer, ByVal tlb As DataTable)
        If row < tlb.Rows.Count - 1 Then
            row += 1
        End If
    End Sub
    Public Sub PreviousRecord(ByRef row As Integer)
        If row > 0 Then
            row -= 1
        End If
    End Sub
    ''' <summary>
    ''' An empty table sets row to -1.
    ''' </summary>
    Public Sub LastRecord(ByRef row As Integer, ByVal tlb As DataTable)
        row = tlb.Rows.Count - 1
    End Sub

    Public Function CheckDBfile(ByVal filetocheck As String, ByVal tabletocheck As String) As Boolean
        Dim strSQL As String
        Dim dbconnect2 As String

        dbconnect2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        filetocheck & ";User Id=;Password=;" & _
        "Mode=Share Deny None;"

        strSQL = "SELECT * FROM " & tabletocheck

        ' Opens the named file through the shared cnnV3, replacing any connection held there, and
        ' closes it in Finally. An Open failure happens before the Try and reaches the caller.
        cnnV3 = New OleDbConnection(dbconnect2)
        cnnV3.Open()
        Dim cmdV3 As New OleDbCommand(strSQL, cnnV3)
        Try
            Dim drV3 As OleDbDataReader = cmdV3.ExecuteReader
            ' Because the test is HasRows, an existing but empty table counts the same as a
            ' missing one.
            If drV3.HasRows Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox("Problem at CheckDBfile " & vbCrLf & _
            "File to check - " & filetocheck & vbCrLf & "table - " & tabletocheck & vbCrLf & _
            ex.Message, MsgBoxStyle.Exclamation, "Oops!")
            Return False
        Finally
            CloseConnection(cnnV3)
        End Try

    End Function

    Public Function CompareDBfiles(ByVal filetocheck As String, ByVal tableTocheck As String) As Boolean

    End Function

    Public Sub FirstRun()
        Dim blnImportValues As Boolean
        Dim DateCheck As String

        ' The collection marker is written only on the first run and is compared later by
        ' CollectedDate.
        DateCheck = xSetting.GetSetting("User", "446", "CollectionDate", "NotSet")
        If DateCheck = "NotSet" Then
            xSetting.SaveSetting("User", "446", "CollectionDate", Today.ToString)
        End If

        ' LoadValues starts True on a new install and is set False on every path out below, so the
        ' prompt appears once.
        blnImportValues = xSetting.GetSetting("V4", "FirstRun", "LoadValues", "True")
        If blnImportValues = False Then
            Exit Sub
        Else

            Dim intOK As Integer

            Dim strMess1 As String
            Dim strMess2 As String
            strMess1 = "This is the first run on this computer of " & _
            "the Landerix Professional Pricing Program."
            strMess2 = "Do you want to load an initial Database, with some suggested values & labels?"
            intOK = MsgBox(strMess1 & vbCrLf & strMess2, MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
            ' Declining keeps an existing database, or installs the blank one through FreshV3 when
            ' none exists.
            If intOK = MsgBoxResult.No Then
                'overwrite V4 flag to false if already have a v3, empty one if not

                If File.Exists(App_Path() & "V3.mdb") = True Then
                    xSetting.SaveSetting("V4", "FirstRun", "LoadValues", "False")
                    Exit Sub ' keep the V3 added

                Else
                    'load empty database and exit
                    FreshV3()
                    xSetting.SaveSetting("V4", "FirstRun", "LoadValues", "False")
                End If
                Exit Sub
            End If

            Try
                Dim dbfilefrom As String
                Dim dbfileto As String
                dbfileto = App_Path() & "V3.mdb"
                dbfilefrom = AppExe_Path() & "\FirstValues\V3.mdb"
                ' Accepting overwrites both the database and User.xml with the first-run copies,
                ' without recycling the old files.
                FileCopy(dbfilefrom, dbfileto)
                dbfilefrom = AppExe_Path() & "\FirstValues\User.xml"
                dbfileto = App_Path() & "User.xml"
                FileCopy(dbfilefrom, dbfileto)
                MsgBox("Values loaded.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Unable to load first run values." & vbCrLf & ex.Message & vbCrLf & _
                ex.Source)
            Finally
                xSetting.SaveSetting("V4", "FirstRun", "LoadValues", "False")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' True when jobdate falls on or after the date stored by FirstRun. False when no date is
    ''' stored.
    ''' </summary>
    Public Function CollectedDate(ByVal jobdate As Date) As Boolean
        Dim strCollect As String
        strCollect = xSetting.GetSetting("User", "446", "CollectionDate", "NotSet")
        If strCollect <> "NotSet" Then
            Dim CollectionDate As Date
            CollectionDate = CDate(strCollect)
            If jobdate >= CollectionDate Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' total is ByRef, so the caller's variable is rounded as well as the return value.
    ''' </summary>
    Public Function WholePounds(ByRef total As Single) As Single
        Dim blnWhole As Boolean
        Dim XMLops As New xmlReg(True)
        blnWhole = XMLops.GetSetting("User", "Options", "WholePounds", "False")
        If blnWhole = "True" Then
            ' Rounds up to the next whole pound, so 12.30 becomes 13.
            total = Math.Ceiling(total) 'gets rid of pence
        End If
        Return total
    End Function

    ''' <summary>
    ''' A zero or missing percentage clears the label. Otherwise Total passes through ConvertCurr
    ''' before CSng and the deposit is that share of it: 81.00 at 25% gives 20.25.
    ''' </summary>
    Public Sub Deposit(ByVal Total As String, ByRef DepLabel As String)
        Dim sngPercent As Single
        Dim sngTotal As Single
        sngPercent = Val(xSetting.GetSetting("User", "Percent", "Deposit", "0"))
        If sngPercent = 0 Then
            DepLabel = ""
            Exit Sub
        End If
        ConvertCurr(Total)
        sngTotal = CSng(Total) * (sngPercent / 100)
        DepLabel = FormatNumber(sngTotal, , TriState.True, TriState.False)
    End Sub

    ''' <summary>
    ''' Deletes leftover working copies from the temp folder and the clean-up log from the data
    ''' folder. Dir returns an empty string when a file is absent, so only existing files are
    ''' killed. Any failure stops the remaining deletions and shows a message.
    ''' </summary>
    Public Sub KillFiles()
        Try
            With My.Computer.FileSystem.SpecialDirectories
                If Dir(.Temp & "MolUpdate.txt") <> "" Then
                    Kill(.Temp & "MolUpdate.txt")
                End If
                If Dir(.Temp & "Database_CleanUp.txt") <> "" Then
                    Kill(.Temp & "Database_CleanUp.txt")
                End If
                If Dir(App_Path() & "Database_CleanUp.txt") <> "" Then
                    Kill(App_Path() & "Database_CleanUp.txt")
                End If
                If Dir(.Temp & "V3.mdb") <> "" Then
                    Kill(.Temp & "V3.mdb")
                End If
                If Dir(.Temp & "User.xml") <> "" Then
                    Kill(.Temp & "User.xml")
                End If
            End With
        Catch ex As Exception
            MsgBox("Error deleting temporary files." & vbCrLf & _
            ex.Message, vbInformation, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a folder tree recursively. Each file and subfolder path has the source prefix cut off
    ''' and is appended to the destination. A source whose file list cannot be read is skipped, and
    ''' errors while recursing into subfolders are ignored.
    ''' </summary>
    Private Sub CopyDirectory(ByVal sOriginal As String, ByVal _
    sDestination As String)
        Dim dOriginal As New DirectoryInfo(sOriginal)

        ' Create folder
        Directory.CreateDirectory(sDestination)

        Dim fFiles As FileInfo()

        ' Vars for recursion
        Dim fFileTemp As FileInfo
        Dim dFldrTemp As DirectoryInfo

        Try

            ' Get Files
            fFiles = dOriginal.GetFiles

        Catch ex As System.UnauthorizedAccessException

            Exit Sub

        End Try

        For Each fFileTemp In fFiles
            ' Copy to new location
            File.Copy(fFileTemp.FullName, sDestination & "\" & _
            fFileTemp.FullName.Substring(sOriginal.Length))
        Next

        Try

            ' Recursion
            For Each dFldrTemp In dOriginal.GetDirectories
                CopyDirectory(dFldrTemp.FullName, sDestination & "\" & _
                dFldrTemp.FullName.Substring(sOriginal.Length))
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Converts from the unit in strSizeMode to the unit named by text: Inches, Cm. or Mm., with
    ''' the dots. Example: in Inches mode with text Cm., 10 becomes 25.4. The returned string is the
    ''' unrounded value. When the units match or text is unknown, the input value comes back
    ''' unchanged. A non-numeric strX makes CSng raise.
    ''' </summary>
    Public Function ConvertSize(ByVal strX As String, ByVal text As String) As String
        'stops move to another field if no size entered
        If strX = "" Then
            Return ""
        End If
        Dim sngValue As Single
        sngValue = CSng(strX)
        Select Case strSizeMode
            Case "Inches"
                If text = "Cm." Then
                    sngValue = sngValue * 2.54
                    strX = FormatTo2Places(sngValue, 1)
                ElseIf text = "Mm." Then
                    sngValue = sngValue * 25.4
                    strX = FormatTo2Places(sngValue, 0)
                End If
            Case "Cm"
                If text = "Inches" Then
                    sngValue = sngValue / 2.54
                    strX = FormatTo2Places(sngValue, 2)
                ElseIf text = "Mm." Then
                    sngValue = sngValue * 10
                    strX = FormatTo2Places(sngValue, 0)
                End If
            Case "Mm"
                If text = "Inches" Then
                    sngValue = sngValue / 25.4
                    strX = FormatTo2Places(sngValue, 2)
                ElseIf text = "Cm." Then
                    sngValue = sngValue / 10
                    strX = FormatTo2Places(sngValue, 1)
                End If
        End Select
        Return CStr(sngValue)
    End Function
    ''' <summary>
    ''' Builds the shared strBreakdownMessage from per-item prices held in hundredths, dividing each
    ''' by 100 for display. disc is a percentage and is shown as a number, not as currency.
    ''' </summary>
    Public Sub PriceBreakdown(ByVal frame As Single, ByVal mount As Single, ByRef glass As Single, _
    ByVal sundries As Single, ByRef disc As Single, ByVal number As Integer)
        strBreakdownMessage = "Price breakdown, per item (ex." & Tax() & ")"
        strBreakdownMessage = strBreakdownMessage & vbCrLf & vbCrLf & "Frame -  " & FormatCurrency((frame / 100), , TriState.True, TriState.False)
        strBreakdownMessage = strBreakdownMessage & vbCrLf & "  Mount -    " & FormatCurrency((mount / 100), , TriState.True, TriState.False)
        strBreakdownMessage = strBreakdownMessage & vbCrLf & " Glass -    " & FormatCurrency((glass / 100), , TriState.True, TriState.False)
        strBreakdownMessage = strBreakdownMessage & vbCrLf & " Sundries - " & FormatCurrency((sundries / 100), , TriState.True, TriState.False)
        strBreakdownMessage = strBreakdownMessage & vbCrLf & "Discount - " & FormatTo2Places(disc, 2) & "%"
        strBreakdownMessage = strBreakdownMessage & vbCrLf & "Items -    " & number
    End Sub

    ''' <summary>
    ''' Treats 1 to 3 characters as initials and adds a full stop, except for SIR. Longer text gets
    ''' a plain space, and empty text is returned as it is. Example: J becomes "J. ". str is ByRef,
    ''' so the caller's string changes too.
    ''' </summary>
    Public Function AddDot(ByRef str As String) As String 'Add full stop to initials

        Select Case Len(str)
            Case Is > 3
                str = str & " "
            Case 1 To 3
                If str = "SIR" Then
                    str = str & " "
                Else
                    str = str & ". "
                End If
            Case Is < 1
        End Select
        Return str
    End Function

    ''' <summary>
    ''' Picks a collection date turnround days ahead, skipping closed weekdays and, when enabled,
    ''' days already full of booked work.
    ''' </summary>
    Public Function CollectionDate(ByVal turnround As Integer, Optional ByRef quan As Integer = 0) As Date 'Works out collection date
        'Check for jobs booked into that day and add turnround again
        Dim strClosed As String
        Dim blnShowWork As Boolean
        Dim sqlConnectM As String
        Dim TotalItems As Integer ' to keep track of total items booked in
        Dim intPerDayLimit As Integer 'allows user set No of items per day
        Dim cData As cDatabase

        Dim dtDate As Date

        Dim xCount As Integer
        Dim dayCount As Integer

        Dim dayCount2 As Integer

        dtDate = Today.AddDays(turnround)
        'does not yet account for collection skips like closing for a day for work
        'need an array for days off
        strClosed = xSetting.GetSetting("User", "Options", "DaysClosed", "None")
        ' DaysClosed is a string of digits matched against DayOfWeek (0 Sunday through 6
        ' Saturday). Each digit is checked once, in order, and a match moves the date on a day.
        ' Example: with 0, a Sunday due date becomes Monday.
        If strClosed <> "None" Then
            For dayCount = 0 To strClosed.Length - 1
                Dim dayCheck As Char = strClosed.Chars(dayCount)
                If dtDate.DayOfWeek = Val(dayCheck) Then
                    dtDate = dtDate.AddDays(1)
                End If
            Next
        End If
        blnShowWork = xSetting.GetSetting("User", "Options", "PredictWorkFlow", "False")
        ' With work-flow prediction on, this counts the items on uncompleted tickets due that day.
        ' It moves forward a day at a time, skipping closed days again, until a day holds fewer
        ' than JobsPerDay items.
        If blnShowWork = True Then 'loop if day found less than no of items booked in
            Do
                ' JobsPerDay is read again on each pass. Its default of 1 means any booked item
                ' fills a day.
                intPerDayLimit = xSetting.GetSetting("User", "Options", "JobsPerDay", "1")
                cData = New cDatabase
                sqlConnectM = "SELECT Quantity FROM WorkTickets WHERE DateCollected = #" & _
                Format(dtDate, "yyyy,MM,dd") & "# AND Completed = " & False & ""
                Dim dtWork As DataTable
                dtWork = cData.sqlSelect(sqlConnectM)
                If dtWork IsNot Nothing Then
                    With dtWork
                        For xCount = 0 To dtWork.Rows.Count - 1
                            TotalItems += dtWork.Rows(xCount)("Quantity")
                        Next
                    End With
                    ' quan reports the booked count for the date checked last, which is the date
                    ' returned.
                    quan = TotalItems
                End If
                If TotalItems < intPerDayLimit Then
                    Exit Do ' total items less than limit per day allocate this date
                Else 'add a day and keep checking
                    dtDate = dtDate.AddDays(1)
                    If strClosed <> "None" Then
                        For dayCount2 = 0 To strClosed.Length - 1
                            Dim dayCheck2 As Char = strClosed.Chars(dayCount2)
                            If dtDate.DayOfWeek = Val(dayCheck2) Then
                                dtDate = dtDate.AddDays(1)
                            End If
                        Next
                    End If
                    ' TotalItems accumulates across rows, so it is cleared before the next day is
                    ' counted.
                    TotalItems = 0
                End If
            Loop
        End If
        Return dtDate
    End Function

    ''' <summary>
    ''' Counts running processes that share this process's name, this one included. A result of 1
    ''' means no other copy is running.
    ''' </summary>
    Public Function Instance() As Integer
        Return Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).GetUpperBound(0) + 1
    End Function

    ''' <summary>
    ''' Fills the ByRef outputs from the first row for the trimmed ID. When sqlSelect gives Nothing,
    ''' the outputs keep their incoming values. Width and Waste go through ToString and are
    ''' converted back to Integer on assignment.
    ''' </summary>
    Public Sub GetMolDetails(ByVal ID As String, ByRef supplier As String, _
    ByRef suppliernum As String, ByRef notes As String, ByRef width As Integer, _
    ByRef waste As Integer)
        Dim cData As New cDatabase
        Dim dt As DataTable
        dt = cData.sqlSelect("SELECT Width, Supplier, [Supplier No], Notes, Waste FROM Mouldings WHERE TRIM(MolID) = " & "'" & Replace(ID, "'", "''") & "'")
        If dt IsNot Nothing Then
            With dt
                supplier = .Rows(0).Item("Supplier").ToString
                suppliernum = .Rows(0).Item("Supplier No").ToString
                If IsDBNull(.Rows(0).Item("Notes")) = False Then
                    notes = .Rows(0).Item("Notes").ToString
                Else
                    notes = ""
                End If
                width = .Rows(0).Item("Width").ToString
                waste = .Rows(0).Item("Waste").ToString
            End With
        End If
    End Sub

    Public Function MolQuantity(ByVal mol As String, ByVal width As Integer, ByVal waste As Integer, ByVal rebate As String, ByVal number As String) As Single
        Dim sngQty As Single
        Dim sngAdd As Single
        Dim intNum As Integer
        Dim intRebateX As Integer
        Dim intRebateY As Integer
        Dim intSep As Integer

        ' A non-numeric number is read from its ninth character onward, skipping the first eight.
        If IsNumeric(number) Then
            intNum = number
        Else
            intNum = Val(Mid(number, 9))
        End If
        ' rebate has the form 400X300. Val stops at the X for the first side, and the second side
        ' is read after it. Without an upper-case X, InStr gives 0 and both sides read the same
        ' number.
        intRebateX = Val(rebate)
        intSep = InStr(rebate, "X")
        intRebateY = Val(Mid(rebate, intSep + 1))
        ' Adds two of each rebate side plus eight moulding widths and divides by 1000, then
        ' applies the waste percentage and the count. Example: 400X300, width 20, waste 10, 2
        ' items: (800 + 600 + 160) / 1000 = 1.56, × 1.1 = 1.716, × 2 = 3.43 after rounding.
        sngAdd = ((2 * intRebateX) + (2 * intRebateY) + (8 * width)) / 1000
        sngAdd = sngAdd * (waste + 100) / 100
        sngAdd *= intNum
        sngQty = FormatNumber(sngAdd, 2, True)
        Return sngQty
    End Function

    ''' <summary>
    ''' Returns zero when sqlSelect gives Nothing.
    ''' </summary>
    Public Function MolStock(ByVal id As String) As Integer
        Dim cData As New cDatabase
        Dim dt As DataTable
        Dim intStock As Integer
        dt = cData.sqlSelect("SELECT Stock From Mouldings WHERE MolID = '" & Replace(id, "'", "''") & "'")
        If dt IsNot Nothing Then
            intStock = dt.Rows(0).Item("Stock")
        End If
        Return intStock
    End Function

    ''' <summary>
    ''' Writes active mouldings (Notes null or without DISCONTINUED) to a CSV file the user picks.
    ''' Supplier and supplier number are joined with a space as the Description, so six fields fill
    ''' the five header columns.
    ''' </summary>
    Public Sub AppFile()
        Dim sfgOutPut As New SaveFileDialog
        Dim sfgFile As String = ""
        With sfgOutPut
            .Title = "Select location for CSV file."
            .DefaultExt = ".csv"
            .FileName = "Mouldings"

            .InitialDirectory = "C:\"
            .AddExtension = True
            .Filter = "Comma Seperated Values file .csv | *.csv"
        End With
        If sfgOutPut.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            sfgFile = sfgOutPut.FileName
        End If
        Dim strSQL As String
        strSQL = "SELECT MolID, Supplier, [Supplier No], Width, Price, Waste FROM Mouldings WHERE Notes IS NULL OR NOT UCASE(Notes) LIKE '%DISCONTINUED%'"
        Dim dt As DataTable
        Dim cDB As New cDatabase
        dt = cDB.sqlSelect(strSQL)
        If dt Is Nothing Then
            MsgBox("Unable to get Moulding data.", MsgBoxStyle.Exclamation, "Oops!")
            Exit Sub
        End If
        Dim intCount As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim builder As New System.Text.StringBuilder
            Dim strNext As String = ""
            strNext = "Reference,Description,Price/mtr,Width,Waste"
            builder.AppendLine(strNext)
            With dt
                For intCount = 0 To .Rows.Count - 1
                    strNext = ""
                    strNext = .Rows(intCount).Item("MolID").ToString & "," & _
                    .Rows(intCount).Item("Supplier").ToString & " " & _
                    .Rows(intCount).Item("Supplier No").ToString & "," & _
                    .Rows(intCount).Item("Price").ToString & "," & _
                    .Rows(intCount).Item("Width").ToString & "," & _
                    .Rows(intCount).Item("Waste").ToString
                    builder.AppendLine(strNext)
                Next
            End With
            ' Passing False to WriteAllText overwrites any existing file.
            My.Computer.FileSystem.WriteAllText(sfgFile, builder.ToString, False)
            Cursor.Current = Cursors.Default
            MsgBox("Mouldings.csv file sucessfully created in " & sfgFile, MsgBoxStyle.Information, Nothing)
        Catch ex As Exception
            MsgBox("Problem creating file." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Oops!")
        End Try
    End Sub

    ''' <summary>
    ''' Widens each side by the margin on both edges: 300 by 200 with a margin of 50 becomes 400 by
    ''' 300.
    ''' </summary>
    Public Sub GetRebateSize(ByRef rebateX As Single, ByRef rebateY As Single, ByVal margin As Single)
        rebateX = rebateX + (margin * 2)
        rebateY = rebateY + (margin * 2)
    End Sub
    ''' <summary>
    ''' Only the first mount entry is inspected. A comma in its value means base costs are already
    ''' stored, so they are not appended twice.
    ''' </summary>
    Public Sub BaseCostCheck() 'Upgrade Regvalues to frames entry if necessary
        Dim intMountFlag As Integer
        '[User \ Mounts] will be blank if no user data entered yet (two default ones just display)
        Dim arMounts As Array = xSetting.GetAllSettings("User", "Mounts")
        If IsArray(arMounts) Then
            Dim sVal As String = arMounts(0, 1).ToString
            intMountFlag = InStr(sVal, ",") 'will be found if base cost in register(2.6b)
            If intMountFlag = 0 Then ' not found if 2.6 security or new user 
                UpGradeBaseCosts("Mounts")
                UpGradeBaseCosts("Glass")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends the stored base cost to each entry's value in the section, so 0.5 with a MountBase
    ''' of 200 becomes 0.5,200, which Val and FindBase later split. The base setting is named Mount
    ''' rather than Mounts, so xType is shortened for that lookup and restored before the values are
    ''' saved back.
    ''' </summary>
    Private Sub UpGradeBaseCosts(ByRef xType As String)
        Dim arOldValues As Array = xSetting.GetAllSettings("User", xType)
        If xType = "Mounts" Then
            xType = "Mount"
        End If
        Dim intCount As Integer
        Dim strBase As String = xSetting.GetSetting("User", "Frame", xType & "Base", "0")
        Dim strNew As String = ""
        If xType = "Mount" Then
            xType = "Mounts"
        End If
        If IsArray(arOldValues) Then 'This code adds the base cost to every current array item in the register
            For intCount = LBound(arOldValues, 1) To UBound(arOldValues, 1)
                strNew = arOldValues(intCount, 1).ToString & "," & strBase
                xSetting.SaveSetting("User", xType, (arOldValues(intCount, 0).ToString), strNew)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Adds MolMarkup and then MolBase to Mouldings. It returns at once when MolMarkup exists, so
    ''' MolBase is added only in the run that adds MolMarkup. A failed first ALTER stops before the
    ''' second.
    ''' </summary>
    Public Sub AddNewColumns() 'adds new columns to Mouldings DB table
        Dim sqlDT As DataTable
        Dim DB As New cDatabase
        Dim connectM2 As OleDbConnection
        Dim sqlHead As String = "SELECT * FROM Mouldings"
        sqlDT = DB.sqlSelect(sqlHead)
        If IsNothing(sqlDT) = True Then 'database not setup
            MsgBox("Unable to check database status (no records).", MsgBoxStyle.Information, "Oops!")
            Exit Sub
        End If
        If sqlDT.Columns.Contains("MolMarkup") Then Exit Sub
        'Open connection
        connectM2 = New OleDbConnection(DBConnection)
        connectM2.Open()
        Dim sqlMSQL As String = "ALTER TABLE Mouldings ADD COLUMN MolMarkup SINGLE" 'add required column 
        Dim sqlCom3M2 As OleDbCommand = New OleDbCommand(sqlMSQL, connectM2)
        Try
            sqlCom3M2.ExecuteNonQuery()
            sqlCom3M2.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (MolMarkup column)." & vbCrLf & ex.Message, _
            MsgBoxStyle.Information, "Oops!")
            Exit Sub
        Finally
            connectM2.Close()
        End Try
        'Move over labels into new columns
        'Changed for 3.9 includes new field for base cost where necessary


        Dim newDB As New cDatabase
        Dim sqlMSQL2 As String
        'get original info
        sqlMSQL2 = "SELECT * FROM Mouldings"
        Dim sqlDT2 As DataTable
        sqlDT2 = DB.sqlSelect(sqlHead)
        If sqlDT.Columns.Contains("MolBase") Then
            MsgBox("Unable to check database status (no records).", MsgBoxStyle.Information, "Oops!")
            Exit Sub
        End If
        Dim connectM2b As OleDbConnection
        connectM2b = New OleDbConnection(DBConnection)
        connectM2b.Open()
        Dim sqlMSQL3 As String = "ALTER TABLE Mouldings ADD COLUMN MolBase INTEGER"
        'add columns
        Dim sqlCom3M2b As OleDbCommand = New OleDbCommand(sqlMSQL3, connectM2b)
        Try
            sqlCom3M2b.ExecuteNonQuery()
            sqlCom3M2b.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (MolBase column)." & vbCrLf & ex.Message, _
                MsgBoxStyle.Information, "Oops!")
        Finally
            connectM2b.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds Location, Staff and Deposit to WorkTickets in that order, reading the table again
    ''' before each later step. An existing Location column ends the routine before Staff and
    ''' Deposit are checked. A failed Location or Staff ALTER stops the steps after it.
    ''' </summary>
    Public Sub AddNewColumns2() 'adds new columns to worktickets DB table (v3.1)
        Dim sqlDT As DataTable
        Dim DB As New cDatabase
        Dim connectM2 As OleDbConnection
        Dim sqlHead As String = "SELECT * FROM WorkTickets"
        sqlDT = DB.sqlSelect(sqlHead)
        If IsNothing(sqlDT) = True Then
            Exit Sub
        End If
        If sqlDT.Columns.Contains("Location") Then Exit Sub
        'Open connection
        connectM2 = New OleDbConnection(DBConnection)
        connectM2.Open()
        Dim sqlMSQL As String = "ALTER TABLE WorkTickets ADD COLUMN Location TEXT(20)" 'add required column 
        Dim sqlCom3M2 As OleDbCommand = New OleDbCommand(sqlMSQL, connectM2)
        Try
            sqlCom3M2.ExecuteNonQuery()
            sqlCom3M2.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (Location column)." & vbCrLf & ex.Message, _
            MsgBoxStyle.Information, "Oops!")
            Exit Sub
        Finally
            connectM2.Close()
        End Try
        'for v3.1 also add Staff column (53)
        Dim newDB As New cDatabase
        Dim sqlDT2 As DataTable
        Dim connectM2b As OleDbConnection
        sqlDT2 = DB.sqlSelect(sqlHead)
        If IsNothing(sqlDT2) = True Then
            Exit Sub
        End If
        If sqlDT2.Columns.Contains("Staff") = False Then
            connectM2b = New OleDbConnection(DBConnection)
            connectM2b.Open()
            Dim sqlMSQL2 As String = "ALTER TABLE WorkTickets ADD COLUMN Staff TEXT(20)" 'add required column 
            Dim sqlCom3M2b As OleDbCommand = New OleDbCommand(sqlMSQL2, connectM2b)
            Try
                sqlCom3M2b.ExecuteNonQuery()
                sqlCom3M2b.Dispose()
            Catch ex As Exception
                MsgBox("DataBase upgrade failed (Staff column)." & vbCrLf & ex.Message, MsgBoxStyle.Information, "Oops!")
                Exit Sub
            Finally
                connectM2b.Close()
            End Try
        End If
        'for v3.1 also add Deposit column (54)
        Dim newDB2 As New cDatabase
        Dim sqlDT3 As DataTable
        Dim connectM2c As OleDbConnection
        sqlDT3 = DB.sqlSelect(sqlHead)
        If IsNothing(sqlDT3) = True Then
            Exit Sub
        End If
        If sqlDT3.Columns.Contains("Deposit") Then
            Exit Sub
        End If
        connectM2c = New OleDbConnection(DBConnection)
        connectM2c.Open()
        Dim sqlMSQL3 As String = "ALTER TABLE WorkTickets ADD COLUMN Deposit CURRENCY" 'add required column 
        Dim sqlCom3M2C As OleDbCommand = New OleDbCommand(sqlMSQL3, connectM2c)
        Try
            sqlCom3M2C.ExecuteNonQuery()
            sqlCom3M2C.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (Deposit column)." & vbCrLf & ex.Message, _
            MsgBoxStyle.Information, "Oops!")
        Finally
            connectM2c.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Same check-then-alter pattern: reads the table to see its columns and returns when Contact
    ''' exists or no table comes back. Otherwise it adds the column on a fresh connection, which is
    ''' closed in Finally.
    ''' </summary>
    Public Sub AddContact() 'adds new contactcolumn to worktickets DB table
        Dim DB As New cDatabase
        Dim connectM2 As OleDbConnection
        Dim sqlHead As String = "SELECT * FROM WorkTickets"
        Dim sqlDT As DataTable = DB.sqlSelect(sqlHead)
        If IsNothing(sqlDT) Then
            Exit Sub
        End If
        If sqlDT.Columns.Contains("Contact") Then Exit Sub
        'Open connection
        connectM2 = New OleDbConnection(DBConnection)
        connectM2.Open()
        Dim sqlMSQL As String = "ALTER TABLE WorkTickets ADD COLUMN Contact TEXT(10)" 'add required column 
        Dim sqlCom3M2 As OleDbCommand = New OleDbCommand(sqlMSQL, connectM2)
        Try
            sqlCom3M2.ExecuteNonQuery()
            sqlCom3M2.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (Contactcolumn)." & vbCrLf & ex.Message, _
            MsgBoxStyle.Information, "Oops!")
        Finally
            connectM2.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops Conservation only when the column is present, so a repeat run changes nothing.
    ''' </summary>
    Public Sub RemoveCol() 'remove no longer used Conservation column from WorkTickets
        Dim DB As New cDatabase
        Dim connectM2 As OleDbConnection
        Dim sqlHead As String = "SELECT * FROM WorkTickets"
        Dim sqlDT As DataTable = DB.sqlSelect(sqlHead)
        If IsNothing(sqlDT) Then
            Exit Sub
        End If
        'check if column exists
        If sqlDT.Columns.Contains("Conservation") = False Then Exit Sub
        connectM2 = New OleDbConnection(DBConnection)
        connectM2.Open()
        Dim sqlMSQL As String = "ALTER TABLE WorkTickets DROP COLUMN Conservation" 'remove column 
        Dim sqlCom3M2 As OleDbCommand = New OleDbCommand(sqlMSQL, connectM2)
        Try
            sqlCom3M2.ExecuteNonQuery()
            sqlCom3M2.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (remove Conservation column)." & vbCrLf & ex.Message, _
            MsgBoxStyle.Information, "Oops!")
        Finally
            connectM2.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops Buying from Customers only when the column is present, using the same pattern.
    ''' </summary>
    Public Sub RemoveBuyingCol() 'remove no longer used Buying column from Customers
        Dim DB As New cDatabase
        Dim connectM2 As OleDbConnection
        Dim sqlHead As String = "SELECT * FROM Customers"
        Dim sqlDT As DataTable = DB.sqlSelect(sqlHead)
        If IsNothing(sqlDT) Then
            Exit Sub
        End If
        'check if column exists
        If sqlDT.Columns.Contains("Buying") = False Then Exit Sub
        connectM2 = New OleDbConnection(DBConnection)
        connectM2.Open()
        Dim sqlMSQL As String = "ALTER TABLE Customers DROP COLUMN Buying" 'remove column 
        Dim sqlCom3M2 As OleDbCommand = New OleDbCommand(sqlMSQL, connectM2)
        Try
            sqlCom3M2.ExecuteNonQuery()
            sqlCom3M2.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (remove Buying column)." & vbCrLf & ex.Message, _
            MsgBoxStyle.Information, "Oops!")
        Finally
            connectM2.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Compares the column's reported MaxLength with 200. Any other value, larger ones included,
    ''' triggers the ALTER to TEXT(200).
    ''' </summary>
    Public Sub AlterNotes() 'increase the notes field in WorkTickets to 200
        Dim sqlGet As String = "SELECT * FROM WorkTickets"
        Dim DB As New cDatabase
        Dim connectM2 As OleDbConnection
        Dim dtWorkTickets As DataTable
        Dim notesValue As Integer
        dtWorkTickets = DB.sqlSelect(sqlGet)
        If IsNothing(dtWorkTickets) Then
            Exit Sub
        End If
        notesValue = dtWorkTickets.Columns("Notes").MaxLength
        If notesValue = 200 Then
            Exit Sub
        End If
        connectM2 = New OleDbConnection(DBConnection)
        connectM2.Open()
        Dim sqlMSQL As String = "ALTER TABLE WorkTickets ALTER COLUMN Notes TEXT(200)" 'increase column size 
        Dim sqlCom3M2 As OleDbCommand = New OleDbCommand(sqlMSQL, connectM2)
        Try
            sqlCom3M2.ExecuteNonQuery()
            sqlCom3M2.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (increase WorkTickets Notes column size)." & vbCrLf & ex.Message, _
            MsgBoxStyle.Information, "Oops!")
        Finally
            connectM2.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as AlterNotes for the Other column, with 120 as the target length.
    ''' </summary>
    Public Sub AlterSundries() 'increase the Other (sundries) field in WorkTickets to 120
        Dim sqlGet As String = "SELECT * FROM WorkTickets"
        Dim DB As New cDatabase
        Dim connectM2 As OleDbConnection
        Dim dtWorkTickets As DataTable
        Dim intOtherLength As Integer
        dtWorkTickets = DB.sqlSelect(sqlGet)
        If IsNothing(dtWorkTickets) Then
            Exit Sub
        End If
        intOtherLength = dtWorkTickets.Columns("Other").MaxLength
        If intOtherLength = 120 Then
            Exit Sub
        End If
        connectM2 = New OleDbConnection(DBConnection)
        connectM2.Open()
        Dim sqlMSQL As String = "ALTER TABLE WorkTickets ALTER COLUMN Other TEXT(120)" 'increase column size 
        Dim sqlCom3M2 As OleDbCommand = New OleDbCommand(sqlMSQL, connectM2)
        Try
            sqlCom3M2.ExecuteNonQuery()
            sqlCom3M2.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (increase WorkTickets Sundries column size)." & vbCrLf & ex.Message, _
            MsgBoxStyle.Information, "Oops!")
        Finally
            connectM2.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Adds FirstName and then copies every customer's Initial into it. The copy runs only when the
    ''' column was just added, because an existing column exits first.
    ''' </summary>
    Public Sub FirstName() 'upgrade customers db
        Dim customersDT As DataTable
        Dim connectM5 As OleDbConnection
        Dim columnDetail As String
        Dim DB5 As New cDatabase
        Dim updateName As String
        Dim firstNameCommand As OleDbCommand

        customersDT = DB5.sqlSelect("SELECT * FROM Customers") 'get customer details

        If IsNothing(customersDT) Then Exit Sub 'no need to upgrade
        If customersDT.Columns.Contains("FirstName") Then Exit Sub 'no need to upgrade
        ' column doesn't exist yet
        connectM5 = New OleDbConnection(DBConnection)
        connectM5.Open()
        columnDetail = "ALTER TABLE Customers ADD COLUMN FirstName TEXT(15)"
        Dim firstNameCommand2 As OleDbCommand = New OleDbCommand(columnDetail, connectM5)
        Try 'add column
            firstNameCommand2.ExecuteNonQuery()
            firstNameCommand2.Dispose()
        Catch ex As Exception
            MsgBox("DataBase upgrade failed (FirstName column)." & vbCrLf & ex.Message, _
                MsgBoxStyle.Information, "Oops!")
            Exit Sub
        Finally
            connectM5.Close()
        End Try


        connectM5 = New OleDbConnection(DBConnection)
        connectM5.Open()

        updateName = "UPDATE Customers SET FirstName = Initial" ' populate FirstName with same entries as initials for now
        firstNameCommand = New OleDbCommand(updateName, connectM5)
        Try 'copy initial to firstname
            firstNameCommand.ExecuteNonQuery()
            firstNameCommand.Dispose()
        Catch ex As Exception
            MsgBox("DataBase copy failed (FirstName column)." & vbCrLf & ex.Message, _
                MsgBoxStyle.Information, "Oops!")
            Exit Sub
        Finally
            connectM5.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs each upgrade in sequence. Each begins by inspecting the settings or schema and skips
    ''' its change when it is already present, so importers and loaders can call this on any
    ''' database.
    ''' </summary>
    Public Sub DbUpgradeCheck()
        'assumption is that upgrade needed if labels do not include the base cost
        BaseCostCheck() 'check if labels for registry values correspond to new format 
        'ALL Following Check if the current DB needs the fields from a later version
        AddNewColumns() ' included backward compatible so parses res labels into new ones if necessary
        AddNewColumns2() ' for work tickets - Staff and Deposit 
        RemoveCol() ' MUST BE NEWer VERSION(Conservation) TO BE DISPLAYED
        'v4 - 2.6
        FirstName() ' update customers for first name
        RemoveBuyingCol() ' Buying field no longer used 
        AlterNotes() ' increase size of Notes field to 200 in worktickets
        ' v4 - 3.0
        AddContact() ' contact field in worktickets
        ' v4 - 3.1
        AlterSundries() ' increase size of Sundries field to 120 in worktickets
    End Sub


    ''' <summary>
    ''' Copies the live database to the desktop under a V3_ddMMyyyy_HHmmss name and sends that copy
    ''' to the Recycle Bin, leaving the original in place for the caller to overwrite. Returns False
    ''' when no database exists or the recycle step fails. A failed copy raises to the caller.
    ''' </summary>
    Public Function RecycleDb() As Boolean
        ' The shared connection is closed first so that the file can be copied.
        CloseConnection(cnnV3)
        If File.Exists(App_Path() & "V3.mdb") Then
            Dim strStamp As String
            Dim newFile As String
            strStamp = DateTime.Now.ToString("ddMMyyyy") & "_" & DateTime.Now.ToString("HHmmss")
            newFile = My.Computer.FileSystem.SpecialDirectories.Desktop & "\V3_" & strStamp & ".mdb"
            My.Computer.FileSystem.CopyFile(App_Path() & "V3.mdb", newFile, True) 'copy db to desktop with new name
            Application.DoEvents()
            Try
                My.Computer.FileSystem.DeleteFile(newFile, FileIO.UIOption.OnlyErrorDialogs, _
                FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same as RecycleDb for User.xml, but with no existence check, so a missing file makes
    ''' CopyFile raise.
    ''' </summary>
    Public Function RecycleXml() As Boolean
        CloseConnection(cnnV3)
        Dim strStamp As String
        Dim newFile As String
        strStamp = DateTime.Now.ToString("ddMMyyyy") & "_" & DateTime.Now.ToString("HHmmss")
        newFile = My.Computer.FileSystem.SpecialDirectories.Desktop & "\User_" & strStamp & ".xml"
        My.Computer.FileSystem.CopyFile(App_Path() & "User.xml", newFile, True) 'copy file to desktop with new name
        Application.DoEvents()
        Try
            My.Computer.FileSystem.DeleteFile(newFile, FileIO.UIOption.OnlyErrorDialogs, _
            FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' GROUP BY yields one row per supplier. The placeholder suppliers GUEST MOULDING and NO
    ''' MOULDING are left out in any letter case. When sqlSelect gives Nothing, the combo keeps its
    ''' old items.
    ''' </summary>
    Public Sub FillSupplierList(ByVal cbo As ComboBox)
        Dim sql2 As String = "SELECT Supplier FROM Mouldings GROUP BY Supplier"
        Dim DB As New cDatabase
        Dim dt As DataTable = DB.sqlSelect(sql2)
        If dt IsNot Nothing Then
            cbo.Items.Clear()
            Dim newrow As Integer
            For newrow = 0 To dt.Rows.Count - 1
                Select Case UCase(CStr(dt.Rows(newrow).Item(0)))
                    Case "GUEST MOULDING"
                        Continue For
                    Case "NO MOULDING"
                        Continue For
                    Case Else
                        cbo.Items.Add(CStr(dt.Rows(newrow).Item(0)))
                End Select
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds a fresh FileSecurity holding one allow rule that grants the current user full
    ''' control, and applies it to the file. Any failure beeps twice and is otherwise ignored.
    ''' </summary>
    Public Sub SetPermission(ByVal file As String)
        Dim strUser As String
        strUser = Environment.UserName
        Dim FileInfo As New System.IO.FileInfo(file)
        Dim FSecurity As FileSecurity
        FSecurity = New FileSecurity
        Try
            FSecurity.AddAccessRule(New _
                FileSystemAccessRule(strUser, _
                    FileSystemRights.FullControl, _
                    AccessControlType.Allow))
            FileInfo.SetAccessControl(FSecurity)
            FSecurity = Nothing
            FileInfo = Nothing
        Catch
            Beep()
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Works back from a discounted amount to the discount taken: 90 after a 10% discount came from
    ''' 90 / 0.9 = 100, so 10 is returned.
    ''' </summary>
    Public Function DiscAmount(ByVal finalamount As Single, ByVal discpercent As Single) As Single
        Dim sngPercent As Single
        Dim sngTotal As Single
        sngPercent = (100 - discpercent) / 100
        sngTotal = finalamount / sngPercent
        Return FormatTo2Places(sngTotal, 2) - finalamount
    End Function

    ''' <summary>
    ''' Sets Waste to newVal on every moulding whose Waste equals oldval or 0, and reports how many
    ''' rows changed. Example: with oldval 10 and newVal 15, rows at 10 and at 0 both become 15.
    ''' </summary>
    Public Sub DefaultWaste(ByVal oldval As Single, ByVal newVal As Single)
        Dim connectM3 As OleDbConnection
        Dim sqlConnectM As String
        Dim dtaM As OleDbDataAdapter
        Dim dstM As DataSet
        Dim strM As String
        Dim cmdM2 As OleDbCommand


        sqlConnectM = "SELECT Waste FROM Mouldings"
        connectM3 = New OleDbConnection(DBConnection)
        dtaM = New OleDbDataAdapter(sqlConnectM, connectM3)
        dtaM.SelectCommand = New OleDbCommand(sqlConnectM, connectM3)

        Dim cmdbM3 = New OleDbCommandBuilder(dtaM)
        cmdbM3.QuotePrefix = "[" 'handles spaces in field names
        cmdbM3.QuoteSuffix = "]"
        connectM3.Open()
        dstM = New DataSet
        Try
            dtaM.Fill(dstM, "Mouldings")
        Finally
            connectM3.Close()
        End Try

        strM = "UPDATE Mouldings SET Waste = " & newVal & " WHERE Waste = " & oldval & " OR Waste = " & 0 & _
        ""
        ' Create new command object and data adapter
        ' to issue SQL UPDATE query.
        cnnV3 = New OleDbConnection(DBConnection)
        cnnV3.Open()
        cmdM2 = New OleDbCommand(strM, cnnV3)
        dtaM = New OleDbDataAdapter(strM, cnnV3)
        If IsNothing(dstM) = False Then
            dtaM.UpdateCommand = cmdM2
            Try
                dstM.GetChanges(DataRowState.Modified)
                dstM.AcceptChanges()
                ' The reported count comes from this direct UPDATE command.
                Dim recordsD As Integer = cmdM2.ExecuteNonQuery()
                dtaM.Update(dstM, "Mouldings")
                MsgBox(recordsD & " Mouldings using default Waste have been updated.", MsgBoxStyle.Information)
                Exit Sub
            Catch ex As Exception
                MsgBox("Unable to update DataBase." & vbCrLf & ex.Message & vbCrLf & ex.Source)
                Exit Sub
            Finally
                cnnV3.Close()
            End Try
        End If

    End Sub


End Module
