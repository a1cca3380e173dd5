''' <summary>
''' Prints a single-page asset card: a centered title box, then a 14-row table. Fixed labels from a
''' local array are drawn on gray cells, and values come from the m_sDatas field. The click handler
''' sets a status-dialog printer controller and starts printing, which raises BeginPrint, PrintPage
''' and EndPrint in that order. BeginPrint builds the shared centering StringFormat used by every
''' DrawString in PrintPage, and EndPrint disposes it, so PrintPage depends on running between those
''' two events.
''' </summary>
Public Class FrmPrintTest
    Private m_oStringFormat As StringFormat
    ''' <summary>
    ''' Indexed (row, column); row i-1 feeds table row i. Column 2 holds the value cells of rows 1
    ''' to 8. Columns 0 and 1 hold the left and right data cells of rows 10, 12 and 14. Cells never
    ''' filled stay Nothing.
    ''' </summary>
    Private m_sDatas(14, 2) As String

    Public Sub New()
        ' This call is required by the Windows Forms Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        'Create String format for centering of string
        m_oStringFormat = New StringFormat()
        m_oStringFormat.Alignment = StringAlignment.Center
        m_oStringFormat.LineAlignment = StringAlignment.Center
        ' Long values are cut with an ellipsis inside their cell instead of overflowing, as the
        ' long model value set in GetPrintDatas shows.
        m_oStringFormat.Trimming = StringTrimming.EllipsisCharacter
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Mono's PrintPreviewControl leaves its preview controller on the document, so the printer
        ' controller is set again, as .NET Framework has it.
        PrintDocument1.PrintController = New PrintControllerWithStatusDialog(New System.Drawing.Printing.StandardPrintController)
        ' PrintPage never sets HasMorePages, so exactly one page is produced.
        PrintDocument1.Print()
    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Dispose string format
        m_oStringFormat.Dispose()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim i As Integer
        Dim rtMarg As Rectangle = e.MarginBounds
        Dim rtRow, rtCol As Rectangle
        ' The form's font family at 12 points is used for all table text and disposed after the
        ' loop.
        Dim fn1 As System.Drawing.Font = New Font(Font.FontFamily.Name, 12)

        Dim arEntry(,) As String = {{"이미지", "품목명"}, _
                        {"", "상세명칭"}, _
                        {"", "모델명"}, _
                        {"", "규  격"}, _
                        {"", "구매처"}, _
                        {"", "취득일자"}, _
                        {"", "취득가액"}, _
                        {"", "사용상태"}, _
                        {"위  치", "부  서"}, _
                        {"", ""}, _
                        {"담당자", "사용자"}, _
                        {"", ""}, _
                        {"바코드", "시리얼"}, _
                        {"", ""}}

        ' The same fixed values are written again each time a page is drawn.
        GetPrintDatas()

        ' The title Y is a fixed 150, not derived from the margins. X and Width center the box on
        ' the margin area: with a MarginBounds width of 650, 650/4 = 162.5 rounds to the even 162
        ' when stored in the Integer X, and the width becomes 325.
        rtRow.Y = 150
        rtRow.X = rtMarg.X + rtMarg.Width / 4
        rtRow.Width = rtMarg.Width / 2
        rtRow.Height = 44
        Dim fn2 As System.Drawing.Font = New Font(Font.FontFamily.Name, 18)
        e.Graphics.DrawRectangle(Pens.Black, rtRow)
        e.Graphics.DrawString("자산 이력 카드", fn2, Brushes.Black, rtRow, m_oStringFormat)

        fn2.Dispose()

        ' Table rows are 36 high, start at Y 250 and span the left half of the margin area. All
        ' cells are placed relative to this row rectangle, which steps down by its height after
        ' each pass, so row 14 ends at 250 + 14*36 = 754.
        rtRow.Y = 250
        rtRow.X = rtMarg.X
        rtRow.Width = rtMarg.Width / 2
        rtRow.Height = 36
        For i = 1 To 14
            Select Case i
                Case 1
                    rtCol = rtRow
                    e.Graphics.FillRectangle(Brushes.LightGray, rtCol)
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    e.Graphics.DrawString(arEntry(i - 1, 0), fn1, Brushes.Black, rtCol, m_oStringFormat)
                    ' The 90-wide label plus the value cell of half width minus 90 end exactly at
                    ' the right margin edge.
                    rtCol.X = rtCol.X + rtRow.Width
                    rtCol.Width = 90
                    e.Graphics.FillRectangle(Brushes.LightGray, rtCol)
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    e.Graphics.DrawString(arEntry(i - 1, 1), fn1, Brushes.Black, rtCol, m_oStringFormat)
                    rtCol.X = rtCol.X + 90
                    rtCol.Width = rtRow.Width - 90
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    e.Graphics.DrawString(m_sDatas(i - 1, 2), fn1, Brushes.Black, rtCol, m_oStringFormat)
                Case 2
                    ' Row 2 outlines an empty left-half box seven rows tall (252), spanning rows 2
                    ' to 8 below the row-1 label.
                    rtCol = rtRow
                    rtCol.Height = 36 * 7

                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    rtCol = rtRow
                    rtCol.X = rtCol.X + rtRow.Width
                    rtCol.Width = 90
                    e.Graphics.FillRectangle(Brushes.LightGray, rtCol)
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    e.Graphics.DrawString(arEntry(i - 1, 1), fn1, Brushes.Black, rtCol, m_oStringFormat)
                    rtCol.X = rtCol.X + 90
                    rtCol.Width = rtRow.Width - 90
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    e.Graphics.DrawString(m_sDatas(i - 1, 2), fn1, Brushes.Black, rtCol, m_oStringFormat)
                ' Case 2 matches first, so this branch only runs for rows 3 to 8 and draws just
                ' the right-hand label and value cells.
                Case 2 To 8
                    rtCol = rtRow

                    rtCol.X = rtCol.X + rtRow.Width
                    rtCol.Width = 90
                    e.Graphics.FillRectangle(Brushes.LightGray, rtCol)
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    e.Graphics.DrawString(arEntry(i - 1, 1), fn1, Brushes.Black, rtCol, m_oStringFormat)
                    rtCol.X = rtCol.X + 90
                    rtCol.Width = rtRow.Width - 90
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    e.Graphics.DrawString(m_sDatas(i - 1, 2), fn1, Brushes.Black, rtCol, m_oStringFormat)
                ' Rows 9 to 14 use two half-width cells. Odd rows are shaded labels from arEntry,
                ' and even rows hold the matching values.
                Case Else

                    rtCol = rtRow
                    If i Mod 2 = 1 Then
                        e.Graphics.FillRectangle(Brushes.LightGray, rtCol)
                        e.Graphics.DrawString(arEntry(i - 1, 0), fn1, Brushes.Black, rtCol, m_oStringFormat)
                    Else
                        e.Graphics.DrawString(m_sDatas(i - 1, 0), fn1, Brushes.Black, rtCol, m_oStringFormat)
                    End If
                    ' The outline is drawn after the fill so the gray does not cover the border.
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)
                    rtCol.X = rtCol.X + rtRow.Width
                    If i Mod 2 = 1 Then
                        e.Graphics.FillRectangle(Brushes.LightGray, rtCol)
                        e.Graphics.DrawString(arEntry(i - 1, 1), fn1, Brushes.Black, rtCol, m_oStringFormat)
                    Else
                        e.Graphics.DrawString(m_sDatas(i - 1, 1), fn1, Brushes.Black, rtCol, m_oStringFormat)

                    End If
                    e.Graphics.DrawRectangle(Pens.Black, rtCol)


            End Select
            rtRow.Y = rtRow.Y + rtRow.Height
        Next

        fn1.Dispose()

    End Sub

    ''' <summary>
    ''' Only column 2 of the first four rows is filled, with fixed sample values.
    ''' </summary>
    Private Sub GetPrintDatas()
        m_sDatas(0, 2) = "컴퓨터"
        m_sDatas(1, 2) = "XNote노트북"
        m_sDatas(2, 2) = "LS70 ExpressExpress2Express3Express4Express5"
        m_sDatas(3, 2) = "노트북"


    End Sub
End Class
