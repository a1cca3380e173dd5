Imports System.Drawing
Imports System.Drawing.Printing
Imports AMS

Public Class FormsTests
    Inherits TestApp

    <Fact>
    Public Sub AssetCard_DrawsTitleBoxAndGrid()
        Using f As New FrmPrintTest
            Dim ctl As New PreviewPrintController
            f.PrintDocument1.PrintController = ctl
            f.PrintDocument1.Print()
            ' The page image has one pixel for each hundredth of an inch, as PrintPage draws.
            Using page As New Bitmap(Assert.Single(ctl.GetPreviewPageInfo()).Image)
                Dim dark = Function(x As Integer, y As Integer) page.GetPixel(x, y).GetBrightness() < 0.5
                ' The title box's top edge, the grid's first line and a gray label cell.
                Assert.True(dark(400, 150))
                Assert.True(dark(300, 250))
                Assert.False(dark(60, 200))
                Assert.Equal(Color.LightGray.ToArgb(), page.GetPixel(150, 260).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AssetCard_PrintButtonAfterPreview_LeavesAPdf()
        Dim sPdfDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim nBefore As Integer = If(Directory.Exists(sPdfDir), Directory.GetFiles(sPdfDir).Length, 0)
        Using f As New FrmPrintTest
            f.Show()
            f.PrintPreviewControl1.Refresh()
            f.Button2.PerformClick()
        End Using

        ' The CUPS PDF printer writes the file a moment after the job.
        For i As Integer = 1 To 100
            If Directory.Exists(sPdfDir) AndAlso Directory.GetFiles(sPdfDir).Length > nBefore Then Return
            Threading.Thread.Sleep(200)
        Next
        Assert.Fail("no PDF in " & sPdfDir)
    End Sub

    <Fact>
    Public Sub Controls_EnterInDate_MovesToNextControl()
        Using f As New frmElvevanControls
            f.Show()
            f.dtpDate.Select()
            Dim e As New KeyPressEventArgs(ChrW(13))
            Raise(f.dtpDate, "OnKeyPress", e)

            Assert.True(e.Handled)
            Assert.Same(f.txtModel, f.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub MainWindow_MenuOpensEachForm()
        Assert.True(AppInit1())
        Dim f As New frmMain
        f.Show()
        Assert.Equal(g_sAppName, f.Text)

        Answer(DialogResult.Cancel)
        f.mnuDataBackup.PerformClick()
        Assert.StartsWith("frmDataBackup|", Assert.Single(Seen))
        f.mnuPrintCard.PerformClick()
        Assert.NotNull(OpenForm(Of FrmPrintTest)())
        f.mnuControls.PerformClick()
        Assert.NotNull(OpenForm(Of frmElvevanControls)())

        f.Close()
        Assert.Empty(Application.OpenForms)
    End Sub
End Class
