''' <summary>
''' The main window, titled with the program name. Its menu opens the backup dialog and a print
''' preview of the asset card as modal dialogs, and the asset card and controls forms as modeless
''' windows. Closing it closes every other open form through CloseAllForms.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
    End Sub

    ' The program ends with its last form, so the main window closes the others with it.
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CloseAllForms(Me.Name)
    End Sub

    Private Sub mnuDataBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDataBackup.Click
        ' Using disposes the dialog once ShowDialog returns.
        Using f As New frmDataBackup
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuPrintCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintCard.Click
        ' Shown modelessly, so nothing here disposes it; the form's own closing does.
        Dim f As New FrmPrintTest
        f.Show()
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        ' fCard is never shown; it only supplies the PrintDocument that the preview draws, and
        ' both are disposed when the preview closes.
        Using fCard As New FrmPrintTest, f As New frmPrintPreviewDialogEx
            f.Document = fCard.PrintDocument1
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuControls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControls.Click
        Dim f As New frmElvevanControls
        f.Show()
    End Sub

End Class
