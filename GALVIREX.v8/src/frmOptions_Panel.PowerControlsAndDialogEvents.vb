' Handles how this options dialog closes and what result it leaves behind. The OK button stores
' the result of OptionOK in ok and closes the form only when that result is true, while Cancel
' clears ok and closes. The closing handler then sets Cancel to the opposite of ok, so the caller
' can read either flag once the form has closed. On load, the display-window checkbox takes its
' state from ShowOptionWindow.
Partial Public Class frmOptions_Panel
    Inherits System.Windows.Forms.Form

    Public WithEvents optBaseRaceway_4C3plus1NYCA As System.Windows.Forms.RadioButton
    Public WithEvents optNoBeltlinePower As System.Windows.Forms.RadioButton
    Public WithEvents optBeltlinePower_3C As System.Windows.Forms.RadioButton
    Public WithEvents optBeltlinePower_3CNYC As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_4C3plus1 As System.Windows.Forms.RadioButton
    Public WithEvents optBeltlinePower_4C2plus2 As System.Windows.Forms.RadioButton
    Public WithEvents optBeltlinePower_4C2plus2NYC As System.Windows.Forms.RadioButton
    Public WithEvents optBeltlinePower_4C3plus1 As System.Windows.Forms.RadioButton
    Public WithEvents optBeltlinePower_4C3plus1NYC As System.Windows.Forms.RadioButton
    Public WithEvents optBeltlinePower_Hardwire As System.Windows.Forms.RadioButton
    Public WithEvents chkBelowWorksurface As System.Windows.Forms.CheckBox
    Public WithEvents chkBeltlineHeight As System.Windows.Forms.CheckBox
    Public WithEvents fraBeltlinePower As System.Windows.Forms.GroupBox
    Public WithEvents chkDisplayWindow As System.Windows.Forms.CheckBox
    Public WithEvents opt4Circuit3plus1PowerBaseRacewayOptions As System.Windows.Forms.RadioButton
    Public WithEvents optHardwire As System.Windows.Forms.RadioButton
    Public WithEvents fraPower As System.Windows.Forms.GroupBox

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
      ok = False
        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
      ' When OptionOK returns False, the form stays open so the choices can be changed, and ok is
      ' left False.
      ok = OptionOK()
      If ok Then Me.Close()

    End Sub

    Private Sub frmOptions_Panel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

      ' Cancel always ends as the inverse of ok: closing through cmdCancel gives Cancel = True,
      ' and closing after OptionOK passes gives False.
      If ok Then
        Cancel = False
      Else
        Cancel = True
      End If

  End Sub

  Private Sub frmOptions_Panel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' ShowOptionWindow = False unchecks the box, and any other value checks it.
    If ShowOptionWindow = False Then
      chkDisplayWindow.CheckState = CheckState.Unchecked
    Else
      chkDisplayWindow.CheckState = CheckState.Checked
    End If

    Me.StartPosition = FormStartPosition.CenterParent
  End Sub

End Class
