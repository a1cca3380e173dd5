Imports System.Drawing
Imports System.Drawing.Printing
Imports AMS

Public Class FormsTests
    Inherits TestApp

    <Fact>
    Public Sub AssetCard_DrawsTitleBoxAndGrid()
        Using f As New FrmPrintTest
            Dim ctl As New PreviewPrintController
            ' PreviewPrintController renders the pages to images, so no printer is involved.
            f.PrintDocument1.PrintController = ctl
            f.PrintDocument1.Print()
            ' The page image has one pixel for each hundredth of an inch, as PrintPage draws.
            Using page As New Bitmap(Assert.Single(ctl.GetPreviewPageInfo()).Image)
                ' Dark means brightness below one half.
                Dim dark = Function(x As Integer, y As Integer) page.GetPixel(x, y).GetBrightness() < 0.5
                ' The title box's top edge, the grid's first line and a gray label cell.
                Assert.True(dark(400, 150))
                Assert.True(dark(300, 250))
                ' The point lies in the left margin, which must stay unpainted.
                Assert.False(dark(60, 200))
                Assert.Equal(Color.LightGray.ToArgb(), page.GetPixel(150, 260).ToArgb())
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The folder where the CUPS PDF printer writes its files.
    ''' </summary>
    Private Shared ReadOnly PdfDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Private Shared Function PdfCount() As Integer
        ' Zero when the folder does not exist yet, so the first PDF still counts as new.
        Return If(Directory.Exists(PdfDir), Directory.GetFiles(PdfDir).Length, 0)
    End Function

    ''' <summary>The CUPS PDF printer writes the file a moment after the job.</summary>
    Private Shared Sub AssertNewPdf(ByVal nBefore As Integer)
        ' Polls up to 100 times at 200 ms, about 20 seconds, before failing.
        For i As Integer = 1 To 100
            If PdfCount() > nBefore Then Return
            Threading.Thread.Sleep(200)
        Next
        Assert.Fail("no PDF in " & PdfDir)
    End Sub

    <Fact>
    Public Sub AssetCard_PrintButtonAfterPreview_LeavesAPdf()
        Dim nBefore As Integer = PdfCount()
        Using f As New FrmPrintTest
            f.Show()
            ' The preview is drawn first, so the print button then prints a document that has
            ' already been rendered once.
            f.PrintPreviewControl1.Refresh()
            f.btnPrint.PerformClick()
        End Using
        AssertNewPdf(nBefore)
    End Sub

    <Fact>
    Public Sub Controls_EnterInDate_MovesToNextControl()
        Using f As New frmElvevanControls
            f.Show()
            f.dtpDate.Select()
            ' Character 13 is Enter.
            Dim e As New KeyPressEventArgs(ChrW(13))
            ' Enter is raised as a key press on the date picker. It is expected to be handled and
            ' to move focus to txtModel.
            Raise(f.dtpDate, "OnKeyPress", e)

            Assert.True(e.Handled)
            Assert.Same(f.txtModel, f.ActiveControl)
        End Using
    End Sub

    Private Function ShowMain() As frmMain
        Assert.True(AppInit1())
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub MainWindow_MenuOpensEachForm()
        Dim f As frmMain = ShowMain()
        Assert.Equal(g_sAppName, f.Text)

        ' Cancel closes the backup dialog; being modal, it is the only form recorded in Seen.
        Answer(DialogResult.Cancel)
        f.mnuDataBackup.PerformClick()
        Assert.StartsWith("frmDataBackup|", Assert.Single(Seen))
        ' The print card and controls forms open modelessly, so they are found among the open
        ' forms rather than in Seen.
        f.mnuPrintCard.PerformClick()
        Assert.NotNull(OpenForm(Of FrmPrintTest)())
        f.mnuControls.PerformClick()
        Assert.NotNull(OpenForm(Of frmElvevanControls)())

        ' Closing the main window must leave no form open, because FormClosed closes the rest.
        f.Close()
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub MainWindow_PrintPreview_PrintButtonAsksBeforePrinting()
        Dim f As frmMain = ShowMain()
        Dim nBefore As Integer = PdfCount()
        ' -1 stays only if the action never ran, so the later assert catches that case too.
        Dim nPrintedOnCancel As Integer = -1
        ' Once the preview is drawn, the toolbar's print button is answered Cancel and then OK.
        Answer(Sub(dlg As Form)
                   Dim preview As PrintPreviewDialog = dlg
                   ' Draws the preview before its toolbar is used.
                   preview.PrintPreviewControl.Refresh()
                   Dim nPrinted As Integer = 0
                   ' BeginPrint counts print jobs actually started.
                   AddHandler preview.Document.BeginPrint, Sub() nPrinted += 1
                   Dim tb As ToolBar = dlg.Controls.OfType(Of ToolBar)().Single()
                   ' Buttons(0) is the toolbar's print button, and both presses reuse the same
                   ' event arguments.
                   Dim click As New ToolBarButtonClickEventArgs(tb.Buttons(0))
                   ' The first press opens the Print box, which the timer answers with Cancel, the
                   ' first result queued below.
                   Raise(tb, "OnButtonClick", click)
                   nPrintedOnCancel = nPrinted
                   ' The second press is answered OK, so a job starts and a PDF appears.
                   Raise(tb, "OnButtonClick", click)
                   ' An action-answered dialog must close itself, since the timer sets no
                   ' DialogResult for it.
                   dlg.Close()
               End Sub)
        ' These are queued after the action, so they answer the two Print boxes in order.
        Answer(DialogResult.Cancel, DialogResult.OK)
        f.mnuPrintPreview.PerformClick()

        Assert.Equal({"frmPrintPreviewDialogEx||", "DialogForm|Print|", "DialogForm|Print|"}, Seen)
        Assert.Equal(0, nPrintedOnCancel)
        AssertNewPdf(nBefore)
    End Sub
End Class
