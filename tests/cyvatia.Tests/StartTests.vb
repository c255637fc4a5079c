''' <summary>The start screen, the trial, Continue to the Premier screen, FirstRun, the codes.</summary>
Public Class StartTests
    Inherits ProgramTest

    ''' <summary>
    ''' Shared by the tests to preset settings before a start and to check afterwards what the
    ''' program saved under the V4 and User sections.
    ''' </summary>
    Private ReadOnly xReg As New cyvatia.xmlReg(True)

    ''' <summary>Shows frmStart as the program does, Load and then Shown.</summary>
    Private Function StartScreen() As cyvatia.frmStart
        ' Show raises Load, and DoEvents then processes the queued messages, including the one
        ' that raises Shown, so every start-up step has run before a test inspects the form.
        Dim f As New cyvatia.frmStart
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub FirstStartCopiesTheFilesShowsTheTrialAndContinueOpensThePremierScreen()
        ' Emptying App_Path makes this a first start, so the start screen must create V4.xml,
        ' User.xml and V3.mdb itself, as the loop below checks.
        For Each f As String In Directory.GetFiles(cyvatia.App_Path())
            File.Delete(f)
        Next
        Dim num As String = ""
        ' GetProgNum fills num by reference, and the start screen's lblNum must show the same
        ' value.
        cyvatia.GetProgNum(num)
        Using modal As New Modal(DialogResult.No)
            Dim s As cyvatia.frmStart = StartScreen()
            For Each f As String In {"V4.xml", "User.xml", "V3.mdb"}
                Assert.True(File.Exists(cyvatia.App_Path() & f), f)
            Next
            ' A first start begins the 30-day trial today, so the label ends with today plus 30
            ' days, formatted by the default Date-to-String conversion.
            Assert.Equal("Your 30 day evaluation ends on " & Today.AddDays(30), s.lblExpDate.Text)
            Assert.Equal(num, s.lblNum.Text)
            ' Continue must show Pricing and hide the start form, and its only message must be the
            ' first-run question, answered with the No given to Modal.
            s.gbtContinue.PerformClick()
            Assert.True(cyvatia.Pricing.Visible)
            Assert.False(s.Visible)
            Assert.StartsWith("This is the first run", modal.Texts.Single())
        End Using
        ' No keeps the empty database and the shipped labels.
        Assert.Equal("False", xReg.GetSetting("V4", "FirstRun", "LoadValues"))
        ' The test takes Nothing from sqlSelect to mean no matching row, so A101 from the sample
        ' data is absent.
        Assert.Null(New cyvatia.cDatabase().sqlSelect("SELECT * FROM Mouldings WHERE MolID = 'A101'"))
        Assert.Equal("Single mount", cyvatia.Pricing.cboMount.Items(0))
    End Sub

    <Fact>
    Public Sub FirstRunYesLoadsTheSampleDatabaseAndValues()
        Using modal As New Modal(DialogResult.Yes)
            cyvatia.FirstRun()
            Assert.Equal("Values loaded.", modal.Texts.Last())
        End Using
        Assert.NotNull(New cyvatia.cDatabase().sqlSelect("SELECT * FROM Mouldings WHERE MolID = 'A101'"))
        Assert.Equal("1.8,400", xReg.GetSetting("User", "Mounts", "Conservation mount"))
        Assert.Equal("False", xReg.GetSetting("V4", "FirstRun", "LoadValues"))
    End Sub

    <Fact>
    Public Sub SecondStartRepeatsNoFirstStartWork()
        ' A first start is run and disposed so that SD1 exists. Then LoadValues is set to False
        ' and a user value is saved, and a second start plus FirstRun must show no message and
        ' change neither.
        StartScreen().Dispose()
        Dim sd1 As String = xReg.GetSetting("V4", "Start", "SD1")
        xReg.SaveSetting("V4", "FirstRun", "LoadValues", "False")
        xReg.SaveSetting("User", "Glass", "Own glass", "1,100")
        Using modal As New Modal()
            StartScreen()
            cyvatia.FirstRun()
            Assert.Empty(modal.Texts)
        End Using
        Assert.Equal(sd1, xReg.GetSetting("V4", "Start", "SD1"))
        Assert.Equal("1,100", xReg.GetSetting("User", "Glass", "Own glass"))
    End Sub

    <Fact>
    Public Sub AnEndedTrialDisablesContinueAndOffersTheAdminBox()
        ' The start date is stored as a file time from 31 days ago, one day past the 30-day trial.
        xReg.SaveSetting("V4", "Start", "SD1", CStr(Today.AddDays(-31).ToFileTime))
        Dim s As cyvatia.frmStart = StartScreen()
        Assert.False(s.gbtContinue.Enabled)
        Assert.True(s.txtAdmin.Visible)
        Assert.StartsWith("The Evaluation Period ended on ", s.lblExpDate.Text)
    End Sub

    <Fact>
    Public Sub RightClickOnEnableShowsTheAdminBoxAndAWrongAdminCodeIsRefused()
        Dim s As cyvatia.frmStart = StartScreen()
        Dim sd1 As String = xReg.GetSetting("V4", "Start", "SD1")
        ' OnMouseDown is protected, so it is called through reflection to simulate a right-button
        ' press on gbtEnable without a real mouse.
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(s.gbtEnable, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
        Assert.True(s.txtAdmin.Visible)
        s.txtAdmin.Text = "111111"
        Using modal As New Modal()
            s.gbtEnable.PerformClick()
            Assert.Equal({"Admin. code not recognized."}, modal.Texts)
        End Using
        Assert.False(s.txtAdmin.Visible)
        ' A refused admin code leaves SD1 as it was, and SD2 still reads as the empty string that
        ' an unset key gives here.
        Assert.Equal(sd1, xReg.GetSetting("V4", "Start", "SD1"))
        Assert.Equal("", xReg.GetSetting("V4", "Start", "SD2"))
    End Sub

    <Fact>
    Public Sub AWrongEnablingCodeIsRefused()
        Dim s As cyvatia.frmStart = StartScreen()
        ' The seven-letter code is not a valid enabling code, so the last message must be the
        ' refusal and no SellerNum may be saved.
        s.txtVendorNum.Text = "ABCDEFG"
        Using modal As New Modal(DialogResult.OK)
            s.gbtEnable.PerformClick()
            Assert.Equal("Sorry - Incorrect code.", modal.Texts.Last())
        End Using
        Assert.Equal("", xReg.GetSetting("V4", "Start", "SellerNum"))
        ' Pending messages left by the refusal are processed before the test ends.
        Application.DoEvents()
    End Sub

End Class
