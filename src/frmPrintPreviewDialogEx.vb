Public Class frmPrintPreviewDialogEx
    Inherits PrintPreviewDialog

    '기본 프린트 Dialog 는 탭으로 처리, Print PrintDialog 을 만들어서 그리고 Print 메쏘드를 실행해 주어야 합니다
    Private m_bFirstShow As Boolean = True

    ''' <summary>
    ''' Runs only on the first Shown, so showing the dialog again does not add a second print
    ''' button.
    ''' </summary>
    Private Sub frmPrintPreviewDialogEx_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If m_bFirstShow = True Then
            'Mono의 PrintPreviewDialog는 ToolStrip 대신 ToolBar를 가지며, 첫 번째 Button이 Print 입니다.
            If TypeOf Me.Controls.Item(0) Is ToolBar Then
                Dim tb As ToolBar = Me.Controls.Item(0)
                AddHandler tb.ButtonClick, Sub(s As Object, a As ToolBarButtonClickEventArgs) If a.Button Is tb.Buttons(0) Then MyPrintItemClicked(s, a)
                m_bFirstShow = False
                Exit Sub
            End If
            Dim ts As ToolStrip = Me.Controls.Item(1)
            'ToolStrip's Print Button을 변경해 주거나 새로 생성해 준다.
            Dim oldBtt As ToolStripItem = ts.Items.Item("printToolStripButton")
            With oldBtt
                Dim printBtt As ToolStripItem = ts.Items.Add(.Text, .Image, AddressOf MyPrintItemClicked)
                printBtt.DisplayStyle = ToolStripItemDisplayStyle.Image
                ts.Items.Insert(0, printBtt)
            End With

            ts.Items.Remove(oldBtt)
            m_bFirstShow = False
        End If
    End Sub

    ''' <summary>
    ''' The dialog writes the chosen printer and page range into the document's PrinterSettings,
    ''' which Print then uses; Cancel prints nothing.
    ''' </summary>
    Private Sub MyPrintItemClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dlg As PrintDialog = New PrintDialog()
        dlg.Document = Me.Document

        'Print Dialog에서는 PDF 출력옵션이 Printer로 되어있음.
        dlg.AllowSelection = False
        dlg.ShowNetwork = False
        dlg.AllowCurrentPage = True
        dlg.AllowSomePages = True
        If dlg.ShowDialog = DialogResult.OK Then
            ' Mono's PrintPreviewControl leaves its preview controller on the document, so the
            ' printer controller is set again, as FrmPrintTest.btnPrint_Click does.
            Me.Document.PrintController = New PrintControllerWithStatusDialog(New System.Drawing.Printing.StandardPrintController)
            Me.Document.Print()
        End If
    End Sub

End Class
