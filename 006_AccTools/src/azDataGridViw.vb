Imports System.ComponentModel
Imports System.IO

''' <summary>
''' The program's list: a DataGridView over a DataView whose rows carry a Boolean "Selected"
''' column. Insert (or SelectRow) marks and unmarks rows, which are painted in SelectionColor and
''' reported through RowSelected; Enter raises EnterPressed. The list exports what it shows, keeps
''' the marks of a list between runs (SaveSelected/LoadSelected) and its column widths.
''' </summary>
Public Class azDataGridViw
    Inherits DataGridView

    ''' <summary>A row was marked or unmarked: Row is its DataRow, Action is True when the row was marked before (it is unmarked now).</summary>
    Public Class AccGridRowSelectedEvent
        Inherits EventArgs
        Public ReadOnly Row As DataRow
        Public ReadOnly Action As Boolean
        Public Sub New(ByVal Row As DataRow, ByVal Action As Boolean)
            Me.Row = Row
            Me.Action = Action
        End Sub
    End Class

    ''' <summary>A row was marked or unmarked; Nothing when many rows changed at once (count them again).</summary>
    Public Event RowSelected(ByVal sender As Object, ByVal e As AccGridRowSelectedEvent)
    ''' <summary>Enter was pressed on the list.</summary>
    Public Event EnterPressed(ByVal sender As Object, ByVal e As KeyEventArgs)

    Private Const SelectedColumn As String = "Selected"

    ''' <summary>The rows have an ID column (IDField), used to keep their marks.</summary>
    <DefaultValue(True)> Public Property HasIDField As Boolean = True
    <DefaultValue("ID")> Public Property IDField As String = "ID"
    ''' <summary>The list offers export on its context menu.</summary>
    <DefaultValue(False)> Public Property EnabledExport As Boolean
    ''' <summary>Colour of the marked rows.</summary>
    Public Property SelectionColor As Color = Color.FromArgb(255, 255, 192)
    ''' <summary>A column of the rows holding their own fore colour (an ARGB Integer); "" for none.</summary>
    <DefaultValue("")> Public Property SelectionColorField As String = ""
    ''' <summary>RowSelected is raised.</summary>
    <DefaultValue(True)> Public Property GenRowSelectedEvent As Boolean = True
    ''' <summary>The column widths are kept between runs.</summary>
    <DefaultValue(False)> Public Property DoSaveSetting As Boolean
    ''' <summary>The marks are kept when the list closes.</summary>
    <DefaultValue(True)> Public Property AutoSaveSelected As Boolean = True
    ''' <summary>Above this many rows a report shows its rows unbound.</summary>
    ''' <summary>
    ''' The grid's data. A new source that is not a DataSet drops the DataMember of the DataSet
    ''' before it (the designers bind a DataSet and a member, the code later a view); a binding
    ''' source keeps it (a list of its rows, e.g. a relation of its current row).
    ''' </summary>
    Public Shadows Property DataSource As Object
        Get
            Return MyBase.DataSource
        End Get
        Set(ByVal value As Object)
            If Not TypeOf value Is DataSet AndAlso Not TypeOf value Is BindingSource AndAlso Not String.IsNullOrEmpty(MyBase.DataMember) Then
                MyBase.DataSource = Nothing
                MyBase.DataMember = ""
            End If
            MyBase.DataSource = value
        End Set
    End Property

    <DefaultValue(5000)> Public Property ListItemsDataSource As Integer = 5000

    Private ExportMenu As ContextMenuStrip

    Public Sub New()
        MyBase.New()
        DoubleBuffered = True
    End Sub

#Region " Rows "
    ''' <summary>The index of the current row; -1 when there is none. Setting it moves to that row.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property CurrentRowIndex As Integer
        Get
            If CurrentCell Is Nothing Then Return -1
            Return CurrentCell.RowIndex
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value >= Rows.Count Then
                CurrentCell = Nothing
            Else
                CurrentCell = Rows(value).Cells(FirstColumn)
            End If
        End Set
    End Property

    ''' <summary>The index of the first visible column.</summary>
    Public Function FirstColumn() As Integer
        Dim c As DataGridViewColumn = Columns.GetFirstColumn(DataGridViewElementStates.Visible)
        If c Is Nothing Then Return 0
        Return c.Index
    End Function

    ''' <summary>The DataView the list shows.</summary>
    Private ReadOnly Property View As DataView
        Get
            Dim bs As Object = DataSource
            If TypeOf bs Is BindingSource Then bs = CType(bs, BindingSource).List
            If TypeOf bs Is DataView Then Return CType(bs, DataView)
            If TypeOf bs Is DataTable Then
                If Not String.IsNullOrEmpty(DataMember) Then Return Nothing
                Return CType(bs, DataTable).DefaultView
            End If
            If TypeOf bs Is DataSet AndAlso Not String.IsNullOrEmpty(DataMember) Then Return CType(bs, DataSet).Tables(DataMember).DefaultView
            Return Nothing
        End Get
    End Property

    Private Function RowOf(ByVal Index As Integer) As DataRow
        If Index < 0 OrElse Index >= Rows.Count Then Return Nothing
        Dim drv As DataRowView = TryCast(Rows(Index).DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        Return drv.Row
    End Function

    Private Shared Function IsSelected(ByVal Row As DataRow) As Boolean
        Return Row IsNot Nothing AndAlso Row.Table.Columns.Contains(SelectedColumn) AndAlso Not Row.IsNull(SelectedColumn) AndAlso CBool(Row(SelectedColumn))
    End Function

    ''' <summary>Marks or unmarks a row.</summary>
    Public Sub SelectRow(ByVal Row As DataRow, ByVal Selected As Boolean)
        If Row Is Nothing OrElse Not Row.Table.Columns.Contains(SelectedColumn) Then Return
        Dim Was As Boolean = IsSelected(Row)
        If Was = Selected Then Return
        Row(SelectedColumn) = Selected
        If GenRowSelectedEvent Then RaiseEvent RowSelected(Me, New AccGridRowSelectedEvent(Row, Was))
        Invalidate()
    End Sub

    ''' <summary>Marks the current row, or unmarks it when it is marked, and moves to the next row.</summary>
    Public Sub SelectRow()
        Dim i As Integer = CurrentRowIndex
        Dim Row As DataRow = RowOf(i)
        If Row Is Nothing Then Return
        SelectRow(Row, Not IsSelected(Row))
        If i + 1 < Rows.Count Then CurrentRowIndex = i + 1
    End Sub

    Private Sub SetAll(ByVal Value As Func(Of Boolean, Boolean))
        Dim v As DataView = View
        If v Is Nothing OrElse Not v.Table.Columns.Contains(SelectedColumn) Then Return
        For Each drv As DataRowView In v
            drv.Row(SelectedColumn) = Value(IsSelected(drv.Row))
        Next
        If GenRowSelectedEvent Then RaiseEvent RowSelected(Me, Nothing)
        Invalidate()
    End Sub

    Public Sub SelectAll()
        SetAll(Function(s) True)
    End Sub

    Public Sub UnSelectAll()
        SetAll(Function(s) False)
    End Sub

    Public Sub ReverseSelected()
        SetAll(Function(s) Not s)
    End Sub

    ''' <summary>Some shown row is marked.</summary>
    Public ReadOnly Property IsAnySelected As Boolean
        Get
            Return SelectedCount > 0
        End Get
    End Property

    ''' <summary>How many shown rows are marked.</summary>
    Public ReadOnly Property SelectedCount As Integer
        Get
            Dim v As DataView = View
            If v Is Nothing Then Return 0
            Dim n As Integer
            For Each drv As DataRowView In v
                If IsSelected(drv.Row) Then n += 1
            Next
            Return n
        End Get
    End Property

    Private Sub MoveToSelected(ByVal From As Integer, ByVal StepBy As Integer)
        Dim i As Integer = From
        While i >= 0 AndAlso i < Rows.Count
            If IsSelected(RowOf(i)) Then
                CurrentRowIndex = i
                Return
            End If
            i += StepBy
        End While
    End Sub

    Public Sub MoveFirstSelected()
        MoveToSelected(0, 1)
    End Sub

    Public Sub MoveLastSelected()
        MoveToSelected(Rows.Count - 1, -1)
    End Sub

    Public Sub MoveNextSelected()
        MoveToSelected(CurrentRowIndex + 1, 1)
    End Sub

    Public Sub MovePrevSelected()
        MoveToSelected(CurrentRowIndex - 1, -1)
    End Sub

    Public Sub MoveLast()
        If Rows.Count > 0 Then CurrentRowIndex = Rows.Count - 1
    End Sub

    ''' <summary>Moves to the first row that meets a row filter (e.g. "ID=12").</summary>
    Public Sub ActivateRow(ByVal Filter As String)
        Dim v As DataView = View
        If v Is Nothing Then Return
        Dim Found() As DataRow = v.Table.Select(Filter)
        If Found.Length = 0 Then Return
        For i As Integer = 0 To Rows.Count - 1
            If RowOf(i) Is Found(0) Then
                CurrentRowIndex = i
                Return
            End If
        Next
    End Sub

    ''' <summary>Paints the marked rows (and the rows' own colours) again.</summary>
    Public Sub SetSelectRowsColor()
        Invalidate()
    End Sub

    Protected Overrides Sub OnRowPrePaint(ByVal e As DataGridViewRowPrePaintEventArgs)
        Dim Row As DataRow = RowOf(e.RowIndex)
        If Row IsNot Nothing Then
            Dim Style As DataGridViewCellStyle = Rows(e.RowIndex).DefaultCellStyle
            Style.BackColor = If(IsSelected(Row), SelectionColor, Color.Empty)
            If SelectionColorField <> "" AndAlso Row.Table.Columns.Contains(SelectionColorField) AndAlso Not Row.IsNull(SelectionColorField) AndAlso TypeOf Row(SelectionColorField) Is Integer Then
                Style.ForeColor = Color.FromArgb(CInt(Row(SelectionColorField)))
            ElseIf Row.Table.Columns.Contains("ForeColor") AndAlso Not Row.IsNull("ForeColor") AndAlso CInt(Row("ForeColor")) <> 0 Then
                Style.ForeColor = Color.FromArgb(CInt(Row("ForeColor")))
            End If
        End If
        MyBase.OnRowPrePaint(e)
    End Sub
#End Region

#Region " Keys "
    ''' <summary>
    ''' The list's keys: Insert (or Space) marks the current row and moves on, Ctrl+A marks all,
    ''' Ctrl+U unmarks all, Ctrl+R reverses the marks, Enter raises EnterPressed. With ForceSelect
    ''' the row is marked whatever it was. True when the key was used.
    ''' </summary>
    Public Function ProcessKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs, Optional ByVal ForceSelect As Boolean = False) As Boolean
        Select Case e.KeyData
            Case Keys.Insert, Keys.Space
                If ForceSelect Then
                    Dim i As Integer = CurrentRowIndex
                    SelectRow(RowOf(i), True)
                    If i + 1 < Rows.Count Then CurrentRowIndex = i + 1
                Else
                    SelectRow()
                End If
            Case Keys.Control Or Keys.A
                SelectAll()
            Case Keys.Control Or Keys.U
                UnSelectAll()
            Case Keys.Control Or Keys.R
                ReverseSelected()
            Case Keys.Enter
                RaiseEvent EnterPressed(Me, e)
            Case Else
                Return False
        End Select
        e.Handled = True
        Return True
    End Function

    Public Sub azDataGridViw_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ProcessKeyDown(sender, e)
    End Sub

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        If e.KeyData = Keys.Enter Then
            RaiseEvent EnterPressed(Me, e)
            Return True
        End If
        If e.KeyData = Keys.Insert AndAlso ProcessKeyDown(Me, e) Then Return True
        Return MyBase.ProcessDataGridViewKey(e)
    End Function

    ''' <summary>
    ''' Moves the current cell. When the grid's list is emptied (its binding source unbound before a
    ''' refresh), Mono moves the current cell to a row the list no longer holds and positions the list
    ''' there, which the list refuses ("list position"): the cell then stays where it is, until the
    ''' rows are read again.
    ''' </summary>
    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        Try
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        Catch ex As IndexOutOfRangeException When DataSource IsNot Nothing AndAlso rowIndex >= CType(BindingContext(DataSource, DataMember), CurrencyManager).Count
            Return False
        End Try
    End Function

    Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellDoubleClick(e)
    End Sub
#End Region

#Region " Marks and settings kept between runs "
    Private Shared ReadOnly Property SettingsFolder As String
        Get
            Dim f As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "AccWin", "Lists")
            Directory.CreateDirectory(f)
            Return f
        End Get
    End Property

    Private Function MarksFile(ByVal Name As String) As String
        For Each c As Char In Path.GetInvalidFileNameChars
            Name = Name.Replace(c, "_"c)
        Next
        Return Path.Combine(SettingsFolder, If(FindForm() IsNot Nothing, FindForm.Name & ".", "") & Me.Name & "." & Name & ".sel")
    End Function

    ''' <summary>Keeps the IDs (IDField) of the marked rows under a name.</summary>
    Public Sub SaveSelected(ByVal Name As String)
        Dim v As DataView = View
        If v Is Nothing OrElse Not HasIDField OrElse Not v.Table.Columns.Contains(IDField) Then Return
        Dim IDs As New List(Of String)
        For Each r As DataRow In v.Table.Rows
            If r.RowState <> DataRowState.Deleted AndAlso IsSelected(r) Then IDs.Add(Convert.ToString(r(IDField), Globalization.CultureInfo.InvariantCulture))
        Next
        File.WriteAllLines(MarksFile(Name), IDs.ToArray)
    End Sub

    ''' <summary>Marks again the rows whose IDs were kept under a name.</summary>
    Public Sub LoadSelected(ByVal Name As String)
        Dim v As DataView = View
        Dim f As String = MarksFile(Name)
        If v Is Nothing OrElse Not HasIDField OrElse Not v.Table.Columns.Contains(IDField) OrElse Not File.Exists(f) Then Return
        Dim IDs As New HashSet(Of String)(File.ReadAllLines(f))
        For Each r As DataRow In v.Table.Rows
            If r.RowState <> DataRowState.Deleted AndAlso v.Table.Columns.Contains(SelectedColumn) Then
                r(SelectedColumn) = IDs.Contains(Convert.ToString(r(IDField), Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        If GenRowSelectedEvent Then RaiseEvent RowSelected(Me, Nothing)
        Invalidate()
    End Sub

    ''' <summary>Forgets the marks kept under a name.</summary>
    Public Sub ClearSelected(ByVal Name As String)
        Dim f As String = MarksFile(Name)
        If File.Exists(f) Then File.Delete(f)
    End Sub

    Private Function WidthsFile() As String
        Return Path.Combine(SettingsFolder, If(FindForm() IsNot Nothing, FindForm.Name & ".", "") & Me.Name & ".widths")
    End Function

    Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
        MyBase.OnDataBindingComplete(e)
        If DoSaveSetting AndAlso Not DesignMode AndAlso File.Exists(WidthsFile) Then
            For Each Line As String In File.ReadAllLines(WidthsFile)
                Dim p() As String = Line.Split("="c)
                Dim w As Integer
                If p.Length = 2 AndAlso Columns.Contains(p(0)) AndAlso Integer.TryParse(p(1), w) AndAlso w > 0 Then Columns(p(0)).Width = w
            Next
        End If
    End Sub

    Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
        MyBase.OnColumnWidthChanged(e)
        If DoSaveSetting AndAlso Not DesignMode AndAlso FindForm() IsNot Nothing Then
            Try
                Dim Lines As New List(Of String)
                For Each c As DataGridViewColumn In Columns
                    Lines.Add(c.Name & "=" & c.Width)
                Next
                File.WriteAllLines(WidthsFile, Lines.ToArray)
            Catch ex As IOException
            End Try
        End If
    End Sub

    ''' <summary>Draws the header's menu icon (for the list's own menu) in a header cell, or in the top-left cell when Cell is Nothing.</summary>
    Public Sub DrawHeaderIcon(ByVal Cell As DataGridViewCell, ByVal Pressed As Boolean)
        If ExportMenu Is Nothing AndAlso EnabledExport Then MakeExportMenu()
        InvalidateCell(If(Cell, TopLeftHeaderCell))
    End Sub
#End Region

#Region " Export "
    Private Sub MakeExportMenu()
        ExportMenu = New ContextMenuStrip
        ExportMenu.RightToLeft = RightToLeft.Yes
        ExportMenu.Items.Add("ارسال به اکسل", Nothing, Sub() ExportExcel(If(FindForm() IsNot Nothing, FindForm.Text, Name), True, True))
        ExportMenu.Items.Add("ذخیره به صورت CSV", Nothing, Sub() ExportCSV(If(FindForm() IsNot Nothing, FindForm.Text, Name), True, True))
        ContextMenuStrip = ExportMenu
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        If EnabledExport AndAlso ContextMenuStrip Is Nothing AndAlso Not DesignMode Then MakeExportMenu()
    End Sub

    ''' <summary>The shown columns and rows as text: a header line and one line per row.</summary>
    Private Function Table(ByVal OnlySelected As Boolean) As List(Of String())
        Dim Cols As New List(Of DataGridViewColumn)
        For Each c As DataGridViewColumn In Columns
            If c.Visible AndAlso Not TypeOf c Is DataGridViewCheckBoxColumn AndAlso Not TypeOf c Is DataGridViewImageColumn Then Cols.Add(c)
        Next
        Cols.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
        Dim Lines As New List(Of String())
        Lines.Add(Cols.ConvertAll(Function(c) c.HeaderText).ToArray)
        For Each r As DataGridViewRow In Rows
            If r.IsNewRow Then Continue For
            If OnlySelected AndAlso IsAnySelected AndAlso Not IsSelected(RowOf(r.Index)) Then Continue For
            Lines.Add(Cols.ConvertAll(Function(c) Convert.ToString(r.Cells(c.Index).FormattedValue)).ToArray)
        Next
        Return Lines
    End Function

    Private Function AskFile(ByVal Title As String, ByVal Extension As String, ByVal Filter As String) As String
        Dim Name As String = Title
        For Each c As Char In Path.GetInvalidFileNameChars
            Name = Name.Replace(c, "_"c)
        Next
        Using dlg As New SaveFileDialog
            dlg.FileName = Name & "." & Extension
            dlg.Filter = Filter
            If dlg.ShowDialog(FindForm) <> DialogResult.OK Then Return Nothing
            Return dlg.FileName
        End Using
    End Function

    ''' <summary>
    ''' Writes the list (the marked rows when some are marked and OnlySelected) to a spreadsheet
    ''' file (Excel XML) with the title on top; AskFile asks where, otherwise it goes to the temporary
    ''' folder. OpenFile opens the written file. The file's name is returned ("" when cancelled).
    ''' </summary>
    Public Function ExportExcel(ByVal Title As String, Optional ByVal AskFile As Boolean = True, Optional ByVal OpenFile As Boolean = True, Optional ByVal OnlySelected As Boolean = False) As String
        Dim f As String = If(AskFile, Me.AskFile(Title, "xls", "Excel|*.xls"), Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".xls"))
        If f Is Nothing Then Return ""
        Dim Xml As New System.Text.StringBuilder
        Xml.AppendLine("<?xml version=""1.0"" encoding=""utf-8""?>")
        Xml.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
        Xml.AppendLine("<Worksheet ss:Name=""Sheet1"" ss:RightToLeft=""1""><Table>")
        Xml.AppendLine("<Row><Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(Title) & "</Data></Cell></Row>")
        For Each Line As String() In Table(OnlySelected)
            Xml.Append("<Row>")
            For Each v As String In Line
                Dim d As Decimal
                If Decimal.TryParse(v, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d) Then
                    Xml.Append("<Cell><Data ss:Type=""Number"">" & d.ToString(Globalization.CultureInfo.InvariantCulture) & "</Data></Cell>")
                Else
                    Xml.Append("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(v) & "</Data></Cell>")
                End If
            Next
            Xml.AppendLine("</Row>")
        Next
        Xml.AppendLine("</Table></Worksheet></Workbook>")
        File.WriteAllText(f, Xml.ToString, System.Text.Encoding.UTF8)
        If OpenFile Then OpenWritten(f)
        Return f
    End Function

    ''' <summary>Writes the list to a CSV file (UTF-8); see ExportExcel.</summary>
    Public Function ExportCSV(ByVal Title As String, Optional ByVal AskFile As Boolean = True, Optional ByVal OpenFile As Boolean = True, Optional ByVal OnlySelected As Boolean = False) As String
        Dim f As String = If(AskFile, Me.AskFile(Title, "csv", "CSV|*.csv"), Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".csv"))
        If f Is Nothing Then Return ""
        Dim Lines As New List(Of String)
        For Each Line As String() In Table(OnlySelected)
            Lines.Add(String.Join(",", Array.ConvertAll(Line, Function(v) """" & If(v, "").Replace("""", """""") & """")))
        Next
        File.WriteAllLines(f, Lines.ToArray, System.Text.Encoding.UTF8)
        If OpenFile Then OpenWritten(f)
        Return f
    End Function

    ''' <summary>Exports the list (ExportExcel).</summary>
    Public Function Export(ByVal Title As String, Optional ByVal AskFile As Boolean = True, Optional ByVal OpenFile As Boolean = True) As String
        Return ExportExcel(Title, AskFile, OpenFile)
    End Function

    Private Shared Sub OpenWritten(ByVal f As String)
        Try
            Process.Start(New ProcessStartInfo(f) With {.UseShellExecute = True})
        Catch ex As Exception
            ' No program opens the file here; it stays written.
        End Try
    End Sub
#End Region
End Class
