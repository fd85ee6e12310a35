' Shows a Crystal Reports document in an embedded viewer, with the form's own buttons for paging,
' zoom, printing and export to Excel or PDF. The caller loads the public cryRpt before the form
' loads. Load then binds cryRpt to the viewer, hides the viewer's tab strip and stores the page
' count in pTotalPaginas. The page buttons get their Enabled state by hand, from that count and
' the viewer's current page, so each navigation handler sets all four again. Both export handlers
' write cryRpt's ExportOptions to a file chosen in SaveFileDialog1, showing frmAguarde while the
' export runs.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Public Class frmRelatorio

    ''' <summary>
    ''' Public and created with the form, so a caller can load a report into it before the form is
    ''' shown; Load hands it to the viewer.
    ''' </summary>
    Public cryRpt As New ReportDocument()
    ''' <summary>
    ''' Page count read once at Load, or 0 if it could not be read; btProxima_Click compares against
    ''' it to detect the last page.
    ''' </summary>
    Private pTotalPaginas As Integer

    Private Sub frmRelatorio_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Me.Owner is used directly, so the form must be shown with an owner.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'crViewer = de preferência ao nome que foi atribuído ao COntrol CrystalReportViewer do Form
        crViewer.ReportSource = cryRpt

        ' Collapses the viewer's built-in tab strip; see HideCrystalViewerTab.
        Call HideCrystalViewerTab()

        ' Zoom(1) matches item 0 of cbZoom, which the next step selects; changing SelectedIndex
        ' also raises cbZoom_SelectedIndexChanged.
        crViewer.Zoom(1)

        cbZoom.SelectedIndex = 0

        Try
            ' Asking the format engine for the last page number needs the whole report to be
            ' paged; any exception leaves the count at 0.
            pTotalPaginas = cryRpt.FormatEngine.GetLastPageNumber(New ReportPageRequestContext())
        Catch ex As Exception
            pTotalPaginas = 0
        End Try

        ' With one page, all four buttons are off. Otherwise the viewer starts on page 1, so only
        ' First and Previous are off. A count of 0 takes the Else branch, leaving Next and Last
        ' on.
        If pTotalPaginas = 1 Then
            btPrimeira.Enabled = False
            btAnterior.Enabled = False
            btProxima.Enabled = False
            btUltima.Enabled = False
        Else
            btPrimeira.Enabled = False
            btAnterior.Enabled = False
        End If
    End Sub

    Private Sub HideCrystalViewerTab()
        ' Expects the viewer's first child's first child to be its TabControl; DirectCast throws
        ' if the control tree differs.
        Dim tabC As TabControl = DirectCast(crViewer.Controls(0).Controls(0), TabControl)
        With tabC
            ' A fixed 0 by 1 item size with button appearance shrinks the tab headers to almost
            ' nothing while the page area stays visible.
            .ItemSize = New Size(0, 1)
            .SizeMode = TabSizeMode.Fixed
            .Appearance = TabAppearance.Buttons
        End With
    End Sub

    Private Sub btExportarXls_Click(sender As Object, e As System.EventArgs) Handles btExportarXls.Click
        SaveFileDialog1.Filter = "Arquivos do Excel (*.xls)|*.xls"
        ' The default file name is the form caption plus the extension.
        SaveFileDialog1.FileName = Me.Text & ".xls"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' The wait form is closed inside the Try and again after it, so it also closes when the
        ' export throws.
        frmAguarde.Show(Me)
        Try
            Dim objDest As New DiskFileDestinationOptions
            Dim objOptions As ExportOptions
            Dim xlsOpts As New ExcelFormatOptions()

            objDest.DiskFileName = SaveFileDialog1.FileName

            ' ExportOptions belongs to cryRpt, so these settings stay on the report until the next
            ' export overwrites them.
            objOptions = cryRpt.ExportOptions
            With objOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.Excel
                .DestinationOptions = objDest
                .FormatOptions = xlsOpts
            End With

            cryRpt.Export()

            frmAguarde.Close()

            MsgBox("Exportação concluída!", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Shows the full exception text, stack trace included.
            MsgBox(ex.ToString)
        End Try

        frmAguarde.Close()
        crViewer.Focus()
    End Sub

    Private Sub btExportarPdf_Click(sender As Object, e As System.EventArgs) Handles btExportarPdf.Click
        SaveFileDialog1.Filter = "Arquivos PDF (*.pdf)|*.pdf"
        SaveFileDialog1.FileName = Me.Text & ".pdf"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        frmAguarde.Show(Me)
        Try
            Dim objDest As New DiskFileDestinationOptions
            Dim objOptions As ExportOptions
            ' Same flow as btExportarXls_Click, with default PDF format options.
            Dim pdfOpts As New PdfRtfWordFormatOptions()

            objDest.DiskFileName = SaveFileDialog1.FileName

            objOptions = cryRpt.ExportOptions
            With objOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = objDest
                .FormatOptions = pdfOpts
            End With

            cryRpt.Export()

            frmAguarde.Close()

            MsgBox("Exportação concluída!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        frmAguarde.Close()
        crViewer.Focus()
    End Sub

    Private Sub btPrimeira_Click(sender As Object, e As System.EventArgs) Handles btPrimeira.Click
        crViewer.ShowFirstPage()
        ' The viewer is now on page 1, so the backward buttons go off and the forward ones come
        ' on.
        btPrimeira.Enabled = False
        btAnterior.Enabled = False
        btProxima.Enabled = True
        btUltima.Enabled = True
        crViewer.Focus()
    End Sub

    Private Sub btAnterior_Click(sender As Object, e As System.EventArgs) Handles btAnterior.Click
        crViewer.ShowPreviousPage()

        ' After stepping back, page 1 turns off First and Previous. Next and Last come on, since a
        ' later page now exists.
        If crViewer.GetCurrentPageNumber = 1 Then
            btPrimeira.Enabled = False
            btAnterior.Enabled = False
        Else
            btPrimeira.Enabled = True
            btAnterior.Enabled = True
        End If

        btProxima.Enabled = True
        btUltima.Enabled = True
        crViewer.Focus()
    End Sub

    Private Sub btProxima_Click(sender As Object, e As System.EventArgs) Handles btProxima.Click
        crViewer.ShowNextPage()

        btPrimeira.Enabled = True
        btAnterior.Enabled = True

        ' For example, with 3 pages, Next from page 2 lands on 3, which equals pTotalPaginas, so
        ' Next and Last go off. When the count was stored as 0, no page matches and they stay on.
        If crViewer.GetCurrentPageNumber = pTotalPaginas Then
            btProxima.Enabled = False
            btUltima.Enabled = False
        Else
            btProxima.Enabled = True
            btUltima.Enabled = True
        End If

        crViewer.Focus()
    End Sub

    Private Sub btUltima_Click(sender As Object, e As System.EventArgs) Handles btUltima.Click
        crViewer.ShowLastPage()

        ' On the last page only the backward buttons stay on.
        btPrimeira.Enabled = True
        btAnterior.Enabled = True
        btProxima.Enabled = False
        btUltima.Enabled = False
        crViewer.Focus()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As System.EventArgs) Handles btImprimir.Click
        ' Printing goes through the viewer, which uses the report bound at Load.
        crViewer.PrintReport()
        crViewer.Focus()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub cbZoom_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbZoom.SelectedIndexChanged
        ' Items 0 and 1 pass the fixed values 1 and 2 to Zoom. Later items are taken as percentage
        ' text; for example, "150%" has its "%" removed and the rest converted implicitly to the
        ' zoom number.
        Select Case cbZoom.SelectedIndex
            Case 0
                crViewer.Zoom(1)
            Case 1
                crViewer.Zoom(2)
            Case Else
                crViewer.Zoom(Replace(cbZoom.SelectedItem, "%", ""))
        End Select
        crViewer.Focus()
    End Sub

    ''' <summary>
    ''' Each hover handler passes its own button and True on enter or False on leave to
    ''' SetButtonMouseEnterLeaveAppearance.
    ''' </summary>
    Private Sub btExportarXls_MouseEnter(sender As Object, e As System.EventArgs) Handles btExportarXls.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btExportarXls, True)
    End Sub

    Private Sub btExportarXls_MouseLeave(sender As Object, e As System.EventArgs) Handles btExportarXls.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btExportarXls, False)
    End Sub

    Private Sub btExportarPdf_MouseEnter(sender As Object, e As System.EventArgs) Handles btExportarPdf.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btExportarPdf, True)
    End Sub

    Private Sub btExportarPdf_MouseLeave(sender As Object, e As System.EventArgs) Handles btExportarPdf.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btExportarPdf, False)
    End Sub

    Private Sub btPrimeira_MouseEnter(sender As Object, e As System.EventArgs) Handles btPrimeira.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btPrimeira, True)
    End Sub

    Private Sub btPrimeira_MouseLeave(sender As Object, e As System.EventArgs) Handles btPrimeira.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btPrimeira, False)
    End Sub

    Private Sub btAnterior_MouseEnter(sender As Object, e As System.EventArgs) Handles btAnterior.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btAnterior, True)
    End Sub

    Private Sub btAnterior_MouseLeave(sender As Object, e As System.EventArgs) Handles btAnterior.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btAnterior, False)
    End Sub

    Private Sub btProxima_MouseEnter(sender As Object, e As System.EventArgs) Handles btProxima.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btProxima, True)
    End Sub

    Private Sub btProxima_MouseLeave(sender As Object, e As System.EventArgs) Handles btProxima.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btProxima, False)
    End Sub

    Private Sub btUltima_MouseEnter(sender As Object, e As System.EventArgs) Handles btUltima.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btUltima, True)
    End Sub

    Private Sub btUltima_MouseLeave(sender As Object, e As System.EventArgs) Handles btUltima.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btUltima, False)
    End Sub

    Private Sub btImprimir_MouseEnter(sender As Object, e As System.EventArgs) Handles btImprimir.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btImprimir, True)
    End Sub

    Private Sub btImprimir_MouseLeave(sender As Object, e As System.EventArgs) Handles btImprimir.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btImprimir, False)
    End Sub

    Private Sub btFechar_MouseEnter(sender As Object, e As System.EventArgs) Handles btFechar.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btFechar, True)
    End Sub

    Private Sub btFechar_MouseLeave(sender As Object, e As System.EventArgs) Handles btFechar.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btFechar, False)
    End Sub

End Class
