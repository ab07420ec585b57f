Imports AccWinData
Imports AccWin.AccTools
Imports FenletorLib
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Previews the stock-take tags of WareTagPanel (one tag a goods row of the count list) and
''' prints them from the preview.
''' </summary>
Public Class WareTagPrint
    Inherits BaseForm

    ''' <summary>
    ''' One dialog serves the whole form, so the printer, copies and page range chosen stay in place
    ''' for the next print from the same preview.
    ''' </summary>
    Dim PrintDialog1 As New PrintDialog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the tag layout with DT and shows it as an MDI child of MdiParent.
    ''' </summary>
    Public Sub ShowReport(ByVal Title As String, ByVal DT As dsReports2.ViwWareCountDataTable, ByVal MdiParent As System.Windows.Forms.Form)
        Me.Text = Title
        ' The tag layout is fixed to A4 portrait before it is filled with DT and the parameters.
        Dim rptDoc As ReportClass = New rptWareTagA4Portrait
        rptDoc.PrintOptions.PaperSize = PaperSize.PaperA4
        rptDoc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        rptDoc.SetDataSource(DT)
        rptDoc.SetParameterValue("Title", Title)
        rptDoc.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        rptDoc.SetParameterValue("NumFontName", AccToolsSettings.FontOfNumbersInReports.Name)
        ' Only boldness is passed for the number font, as 1 or 0; any other style of that font is
        ' not sent.
        rptDoc.SetParameterValue("NumFontStyle", If(AccToolsSettings.FontOfNumbersInReports.Bold, 1, 0))
        rptDoc.SetParameterValue("NumFontSize", AccToolsSettings.FontOfNumbersInReports.Size)
        ' The viewer now holds the report document until TheFormClosed closes and disposes it.
        CrystalReportViewer2.ReportSource = rptDoc
        Me.MdiParent = MdiParent
        Me.Show()
    End Sub

    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The check stops the close handler from failing when ShowReport never set a report.
        If CrystalReportViewer2.ReportSource IsNot Nothing Then
            CrystalReportViewer2.ReportSource.Close()
            CrystalReportViewer2.ReportSource.Dispose()
        End If
    End Sub

    Private Sub WareTagPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedData.SetHelpFile("Report\PrintPreview.htm")
        CrystalReport.SetReport(Me.CrystalReportViewer2, Me.Text)
        MyBase.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' ShowReport must have run first, so that ReportSource holds the ReportClass it created.
        Dim aReport As ReportClass = CType(Me.CrystalReportViewer2.ReportSource, ReportClass)
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With PrintDialog1.PrinterSettings
                aReport.PrintOptions.PrinterName = .PrinterName
                Try
                    ' Start and end pages of 0 print every page; any other range passes FromPage
                    ' and ToPage as chosen, so pages 2 to 5 print only those four.
                    aReport.PrintToPrinter(.Copies, .Collate, If(.PrintRange = System.Drawing.Printing.PrintRange.AllPages, 0, .FromPage), If(.PrintRange = System.Drawing.Printing.PrintRange.AllPages, 0, .ToPage))
                Catch ex As Exception
                    ' Printer errors are shown to the user instead of being thrown on to the
                    ' caller.
                    azExceptionShow.Show(ex, "", "")
                End Try
            End With
        End If
    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The viewer is enabled only once the form is shown.
        Me.CrystalReportViewer2.Enabled = True
    End Sub

End Class
