Imports mjLib

Public Class frmOffLinePermanent

    ' The PC ID is made as FrmLogin makes it: MAC address and drive serial number.
    Private Sub frmOffLinePermanent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pc As New MyPC
        txtPcID.Text = pc.GetMacAddress() & pc.GetDriveSerialNumber("")
    End Sub

    ' The code that the vendor issues for this PC ID is stored; FrmLogin checks it.
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SetLocalSetting("Login_OffLinePermanent", txtCode.Text.Trim)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
