Imports System.Drawing.Color
Imports System.Math
Public Class frmSettings

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region " Write Settings "
    '***************************************************************************************************
    ' Save the current form setting
    '***************************************************************************************************

    Private Sub gbtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSave.Click
        Dim cReg As New xmlReg(True)

        cReg.SaveSetting("Pricer", "Settings", "Markup", txtMarkup.Text)
        cReg.SaveSetting("Pricer", "Settings", "Trade", txtTrade.Text)

        ' Closed, not hidden: on Mono a hidden dialog leaves the calculator and the pricing screen
        ' disabled. The calculator opens a new one each time.
        Me.Close()

    End Sub

#End Region
#Region " Load Settings "
    '***************************************************************************************************
    ' Kick in on startup - this will reset the markups and VAT values based upon the
    ' values stored in the settings or to defaults
    '***************************************************************************************************
    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim VatRate As Single
        Dim cReg As New xmlReg(True)

        ' OLE colours are stored as BGR, so &HF8E4D8 gives red D8, green E4 and blue F8. This
        ' replaces the BackColor set in the designer.
        BackColor = ColorTranslator.FromOle(&HF8E4D8)

        TaxPercent(VatRate)

        txtVAT.Text = VatRate
        ' If no setting has been saved yet, the markup falls back to 2 and the trade discount to
        ' 20 percent.
        txtMarkup.Text = cReg.GetSetting("Pricer", "Settings", "Markup", "2")
        txtTrade.Text = cReg.GetSetting("Pricer", "Settings", "Trade", "20")

        ToolTip1.SetToolTip(Label1, " % taken OFF retail price.")
        ToolTip1.SetToolTip(txtVAT, "For reference only - VAT% set in 'Values'.")

    End Sub
#End Region
#Region "GotFocus Highlight "
    '****************************************************************************************
    'Highlight when we get focus
    '****************************************************************************************
    Private Sub txtVAT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.GotFocus
        ' Moving the caret to the end clears the selection, so typing adds to the value instead of
        ' replacing it.
        txtVAT.SelectionStart = Len(txtVAT.Text)
    End Sub

    Private Sub txtMarkup_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkup.GotFocus
        txtMarkup.SelectionStart = Len(txtMarkup.Text)
    End Sub

    Private Sub txtTrade_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrade.GotFocus
        txtTrade.SelectionStart = Len(txtTrade.Text)
    End Sub
#End Region
End Class
