' A dialog form that exports accounting documents to an XML file, selecting all documents or a
' range by date, document number or user number. Load puts a default file path under My Documents
' in the path box. It then sets the limits of the range controls from the Document object and, if
' ShowDialog was given a number, selects just that document. Export builds a SQL WHERE fragment
' for the chosen mode and fills the shared datasets through the Document object. It writes the
' document dataset to the file, and also writes the accounts dataset when account codes are
' requested.
Imports System.Windows.Forms
Imports System.IO
Imports AccWin.AccTools
Imports FenletorLib
Public Class DocExport
    Inherits BaseForm

#Region "Data"
    ''' <summary>
    ''' -1 means no document number was passed; Load preselects a document only when this is above
    ''' zero.
    ''' </summary>
    Dim InitialDocNumber As Long = -1
    Dim DataObj As Document
#End Region

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
        ' Both date boxes take the company's calendar type and mask, but only when the To box's
        ' mask differs from the configured one.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub
#End Region

#Region "ShowDialog Parameters"
    ''' <summary>
    ''' Store the number before the form is shown, because Load reads it. For example,
    ''' ShowDialog(25) opens in document-number mode with both bounds set to 25.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal DocNumber As Long) As DialogResult
        InitialDocNumber = DocNumber
        Return MyBase.ShowDialog()
    End Function

#End Region

#Region "Data Control"


    Private Sub DocExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub

        ' An empty or one-character path is replaced by the default. The folder is created first
        ' so that the later WriteXml has somewhere to write.
        If txtFile.Text.Trim.Length <= 1 Then
            txtFile.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My AccDocs"
            If Not Directory.Exists(txtFile.Text) Then Directory.CreateDirectory(txtFile.Text)
            txtFile.Text &= "\DocFiles.ACDF"
        End If

        DataObj = New Document
        ' This only warns the user; loading continues and the ranges come from whatever the
        ' Document object returns.
        If DataObj.GetCount("") <= 0 Then
            AzMsgBox.Show("اطلاعات اسناد وجود ندارد", "توجه")
        End If

        Cursor = Cursors.WaitCursor

        txtDateFrom.DateValue = New FenletorLib.PersianDate(DataObj.GetFirstDate)
        txtDateTo.DateValue = New FenletorLib.PersianDate(DataObj.GetLastDate)
        ' A year of 0 from the first or last date is replaced by a default-constructed
        ' PersianDate.
        If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New FenletorLib.PersianDate
        If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New FenletorLib.PersianDate

        txtDocFrom.Minimum = 1
        ' Taking the larger value makes sure a passed document number fits within the allowed
        ' range.
        txtDocFrom.Maximum = Math.Max(DataObj.GetLastNumber, InitialDocNumber)

        txtDocTo.Minimum = txtDocFrom.Minimum
        txtDocTo.Maximum = txtDocFrom.Maximum

        txtUserFrom.Minimum = 0
        txtUserFrom.Maximum = DataObj.GetLastUserNumber
        txtUserTo.Minimum = txtUserFrom.Minimum
        txtUserTo.Maximum = txtUserFrom.Maximum

        txtUserFrom.Value = 0
        txtUserTo.Value = txtUserTo.Maximum

        If InitialDocNumber > 0 AndAlso InitialDocNumber <= txtDocFrom.Maximum Then
            rbByDocNo.Checked = True
            txtDocFrom.Value = InitialDocNumber
            txtDocTo.Value = InitialDocNumber
        Else
            txtDocFrom.Value = txtDocFrom.Minimum
            txtDocTo.Value = txtDocFrom.Maximum
        End If
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' All four radio buttons share this handler, so only the panel of the selected mode stays
    ''' enabled. With "all" selected, every panel is disabled.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByDate.CheckedChanged, rbByAll.CheckedChanged, rbByDocNo.CheckedChanged, rbByUserNo.CheckedChanged
        pnlByDate.Enabled = rbByDate.Checked
        pnlByDocNo.Enabled = rbByDocNo.Checked
        pnlByUserNo.Enabled = rbByUserNo.Checked

    End Sub

#End Region

#Region "Menu Items"
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim SqlWhere As String = ""

        If rbByAll.Checked Then
            ' If no radio button is checked, SqlWhere stays empty.
            SqlWhere = " ID>0 "
        ElseIf rbByDate.Checked Then
            ' The end date is inclusive because one day is added and a strict < is used. For
            ' example, To = 2020/03/10 gives DocDate < 2020/03/11. Invariant culture and style 111
            ' keep the yyyy/MM/dd text parseable.
            SqlWhere = " ID>0 AND DocDate >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        ElseIf rbByDocNo.Checked Then
            SqlWhere = " ID>0 AND Number >= " & txtDocFrom.Value & " AND Number <=" & txtDocTo.Value
        ElseIf rbByUserNo.Checked Then
            SqlWhere = " ID>0 AND UserNumber >= " & txtUserFrom.Value & " AND UserNumber <=" & txtUserTo.Value
        End If
        Dim pw As New ProgressWaitMessage("در حال دریافت اطلاعات از بانك اطلاعاتی")
        pw.Minimum = 1
        pw.Maximum = 5
        pw.Value = 1
        pw.Show()
        pw.Refresh()
        Try

        ' The accounts dataset is filled only when account codes are requested; otherwise Nothing
        ' is passed.
        If cbUseAccountCode.Checked Then
            DataObj.FillByFilter(SqlWhere, SharedData.dsoDoc, SharedData.dsoAccounts)    ' Fill base doc Data
        Else
            DataObj.FillByFilter(SqlWhere, SharedData.dsoDoc, Nothing)    ' Fill base doc Data
        End If
        pw.Message = "در حال ذخیره در فایل"

        pw.Value = 2
        pw.Refresh()
        SharedData.dsoDoc.WriteXml(txtFile.Text)
        If cbUseAccountCode.Checked Then
            pw.Value = 4
            pw.Refresh()
            ' The accounts file sits next to the document file with "a" appended, for example
            ' DocFiles.ACDFa.
            SharedData.dsoAccounts.WriteXml(txtFile.Text & "a")
        End If
        pw.Value = 5
        pw.Refresh()
        Finally
            pw.Close()
        End Try

        AzMsgBox.Show("ذخیره شد", "پایان عملیات")
        Me.Close()
    End Sub

    ''' <summary>
    ''' The Export menu item runs the same export as the button.
    ''' </summary>
    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExport.Click
        btnExport_Click(sender, e)
    End Sub

#End Region

#Region "Buttons"


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

#End Region

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        FileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My AccDocs"
        FileDialog.FileName = txtFile.Text
        FileDialog.CheckFileExists = False
        FileDialog.CheckPathExists = True
        FileDialog.RestoreDirectory = True
        FileDialog.Title = "انتخاب فایل برای ذخیره اطلاعات اسناد"
        FileDialog.DefaultExt = "ACBU"
        FileDialog.Filter = "Acc Doc File(*.ACDF)|*.ACDF"
        ' The dialog result is ignored. If the user cancels, the path box keeps the name assigned
        ' before the dialog was shown.
        FileDialog.ShowDialog()
        txtFile.Text = FileDialog.FileName

    End Sub

    Private Sub txtDateFrom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateFrom.Load

    End Sub
End Class
