''' <summary>A GUEST moulding is priced from the width and price typed into GuestMol.</summary>
Public Class GuestMouldingTests
    Inherits ProgramTest

    <Fact>
    Public Sub GuestMouldingTakesItsWidthAndPriceFromTheDialog()
        ' The dialog's 45 mm width is expected back as 4.5 in Width, and 1.25 as the cost per
        ' metre. MolId comes back as GUEST even though the call passes the lower-case "guest".
        Dim rim As New cyvatia.clRim
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.GuestMol)(Sub(f)
                                                 f.txtGWidth.Text = "45"
                                                 f.txtGCost.Text = "1.25"
                                                 f.gbtOk.PerformClick()
                                             End Sub)
            cyvatia.GetMolData(rim, "guest", 200)
            ' No message box means GetMolData accepted both values without asking again.
            Assert.Empty(modal.Texts)
        End Using
        Assert.Equal("GUEST", rim.MolId)
        ' Worked quantity: (200 + 8 × 4.5) × 1.1 = 236 × 1.1 = 259.6.
        Assert.Equal(1.25F, rim.CostPerMtr)
        Assert.Equal(4.5F, rim.Width)
        ' The user's waste option (10% when unset) on the perimeter and eight moulding widths.
        Assert.Equal(259.6F, rim.Quantity, 3)
    End Sub

    <Fact>
    Public Sub GuestMouldingWithoutWidthIsAskedForAgain()
        Dim rim As New cyvatia.clRim
        Dim stillOpen As Boolean
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.GuestMol)(Sub(f)
                                                 f.txtGCost.Text = "1.25"
                                                 f.gbtOk.PerformClick()
                                                 ' Visible is read straight after OK, so it shows
                                                 ' that a missing width keeps GuestMol open. Cancel
                                                 ' must then close the modal dialog, or GetMolData
                                                 ' would never return.
                                                 stillOpen = f.Visible
                                                 f.gbtGMolCancel.PerformClick()
                                             End Sub)
            cyvatia.GetMolData(rim, "GUEST", 200)
            Assert.Equal({"Please enter a Guest Moulding width (Mm.)."}, modal.Texts)
        End Using
        Assert.True(stillOpen)
    End Sub

End Class
