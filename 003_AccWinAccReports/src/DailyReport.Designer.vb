<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DailyReport
    Inherits AccWin.AccTools.BaseFormKryp

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim PersianDate1 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.AccRialLabel1 = New FenletorLib.AccRialLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tbRefreshMin = New System.Windows.Forms.TrackBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnGraph = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.lblTotalItem = New System.Windows.Forms.TextBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DailyReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsoTemp = New AccWinData.dsTemp()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.epMain = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.grdDaryaftPardakht = New AccWin.AccTools.azDataGridViw()
        Me.InDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankInDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankOutDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblBaghi = New FenletorLib.AccRialLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblPardakht = New FenletorLib.AccRialLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDaryaft = New FenletorLib.AccRialLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.grdMojodiBank = New AccWin.AccTools.azDataGridViw()
        Me.Title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ControlIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailID1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailID2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValueDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TitleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.AccRialLabel7 = New FenletorLib.AccRialLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grdTalabkaran = New AccWin.AccTools.azDataGridViw()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValueDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.AccRialLabel4 = New FenletorLib.AccRialLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlUp.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.tbRefreshMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.pnlDown.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        ' Mono resolves a BindingSource's list only outside BeginInit/EndInit (its Sort and the grids' DataMember need it)
#If False Then
        CType(Me.DailyReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
#End If
        CType(Me.dsoTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdDaryaftPardakht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.grdMojodiBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.grdTalabkaran, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'BasePalette
        '
        Me.BasePalette.Common.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.BasePalette.Common.StateCommon.Content.LongText.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BasePalette.Common.StateCommon.Content.ShortText.Color1 = System.Drawing.Color.Navy
        Me.BasePalette.Common.StateCommon.Content.ShortText.Color2 = System.Drawing.Color.Maroon
        Me.BasePalette.Common.StateCommon.Content.ShortText.ColorStyle = CType(13, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BasePalette.Common.StateCommon.Content.ShortText.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BasePalette.Common.StateCommon.Content.ShortText.TextH = CType(1, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
        Me.BasePalette.Common.StateCommon.Content.ShortText.TextV = CType(1, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
        Me.BasePalette.Common.StateCommon.Content.ShortText.Trim = CType(3, ComponentFactory.Krypton.Toolkit.PaletteTextTrim)
        Me.BasePalette.GridStyles.GridCommon.StateCommon.BackStyle = CType(40, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.BasePalette.GridStyles.GridCustom1.StateCommon.BackStyle = CType(40, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.BasePalette.GridStyles.GridList.StateCommon.BackStyle = CType(40, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.BasePalette.GridStyles.GridSheet.StateCommon.BackStyle = CType(40, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.BasePalette.Ribbon.RibbonAppButton.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StatePressed.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StatePressed.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StatePressed.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StatePressed.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StatePressed.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppButton.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuDocs.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuDocs.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuDocs.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuDocs.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuDocs.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuDocsEntry.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuDocsTitle.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuInner.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuInner.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuInner.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuInner.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuInner.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuOuter.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuOuter.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuOuter.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuOuter.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonAppMenuOuter.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.DisabledDark = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.DisabledLight = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.GroupDialogDark = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.GroupDialogLight = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.GroupSeparatorDark = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.GroupSeparatorLight = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.MinimizeBarDarkColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.MinimizeBarLightColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.QATButtonDarkColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.QATButtonLightColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.TabSeparatorColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGeneral.TabSeparatorContextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupButtonText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupButtonText.StateDisabled.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupButtonText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCheckBoxText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCheckBoxText.StateDisabled.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCheckBoxText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedText.StateContextNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedText.StateContextTracking.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupCollapsedText.StateTracking.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupLabelText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupLabelText.StateDisabled.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupLabelText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateContextTracking.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupNormalTitle.StateTracking.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupRadioButtonText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupRadioButtonText.StateDisabled.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonGroupRadioButtonText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATFullbar.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATFullbar.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATFullbar.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATFullbar.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATFullbar.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateActive.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateActive.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateActive.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateActive.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateActive.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateInactive.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateInactive.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateInactive.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateInactive.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATMinibar.StateInactive.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATOverflow.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATOverflow.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATOverflow.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATOverflow.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonQATOverflow.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.OverrideFocus.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.OverrideFocus.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.OverrideFocus.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.OverrideFocus.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.OverrideFocus.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.OverrideFocus.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCheckedTracking.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextCheckedTracking.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateContextTracking.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.BasePalette.Ribbon.RibbonTab.StateTracking.TextColor = System.Drawing.Color.Empty
        '
        'pnlUp
        '
        Me.pnlUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlUp.Controls.Add(Me.Panel4)
        Me.pnlUp.Controls.Add(Me.Panel1)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlUp.Size = New System.Drawing.Size(810, 80)
        Me.pnlUp.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.AccRialLabel1)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 44)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(804, 32)
        Me.Panel4.TabIndex = 2
        '
        'AccRialLabel1
        '
        Me.AccRialLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AccRialLabel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.AccRialLabel1.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccRialLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccRialLabel1.Location = New System.Drawing.Point(547, 0)
        Me.AccRialLabel1.Name = "AccRialLabel1"
        Me.AccRialLabel1.ReadOnly = True
        Me.AccRialLabel1.Size = New System.Drawing.Size(153, 32)
        Me.AccRialLabel1.TabIndex = 16
        Me.AccRialLabel1.Text = "0"
        Me.AccRialLabel1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(700, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(100, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "مانده کـــل:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(804, 40)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.tbRefreshMin)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.lblDays)
        Me.Panel3.Controls.Add(Me.btnRefresh)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 36)
        Me.Panel3.TabIndex = 0
        '
        'tbRefreshMin
        '
        Me.tbRefreshMin.BackColor = System.Drawing.SystemColors.Control
        Me.tbRefreshMin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbRefreshMin.LargeChange = 10
        Me.tbRefreshMin.Location = New System.Drawing.Point(178, 0)
        Me.tbRefreshMin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbRefreshMin.Maximum = 600
        Me.tbRefreshMin.Minimum = 1
        Me.tbRefreshMin.Name = "tbRefreshMin"
        Me.tbRefreshMin.RightToLeftLayout = True
        Me.tbRefreshMin.Size = New System.Drawing.Size(332, 36)
        Me.tbRefreshMin.TabIndex = 5
        Me.tbRefreshMin.TickFrequency = 7
        Me.tbRefreshMin.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbRefreshMin.Value = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(510, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(89, 32)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "بازسازی، هر:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtDateFrom)
        Me.Panel6.Controls.Add(Me.lblFrom)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(599, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(201, 36)
        Me.Panel6.TabIndex = 8
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        PersianDate1.GeorgianStr = "2007/01/25"
        PersianDate1.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.DateValue = PersianDate1
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateFrom.GeorgianStr = "2007/01/25"
        Me.txtDateFrom.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(12, 0)
        Me.txtDateFrom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(140, 36)
        Me.txtDateFrom.TabIndex = 1
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFrom.Location = New System.Drawing.Point(152, 0)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFrom.Size = New System.Drawing.Size(49, 32)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "تاریخ:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDays.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDays.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDays.Location = New System.Drawing.Point(119, 0)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblDays.Size = New System.Drawing.Size(59, 32)
        Me.lblDays.TabIndex = 6
        Me.lblDays.Text = " 7 دقیقه"
        Me.lblDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRefresh.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnRefresh.Image = My.Resources.Resources.table_refresh
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(0, 0)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Padding = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.btnRefresh.Size = New System.Drawing.Size(119, 36)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "باز&سازی"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'pnlDown
        '
        Me.pnlDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.pnlDown.Controls.Add(Me.Panel2)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 448)
        Me.pnlDown.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlDown.Size = New System.Drawing.Size(810, 53)
        Me.pnlDown.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(804, 45)
        Me.Panel2.TabIndex = 19
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.SlateGray
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.btnExcel)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.btnGraph)
        Me.Panel5.Controls.Add(Me.btnPrint)
        Me.Panel5.Controls.Add(Me.btnSelect)
        Me.Panel5.Controls.Add(Me.lblTotalItem)
        Me.Panel5.Controls.Add(Me.btnEnd)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(55, 1, 55, 1)
        Me.Panel5.Size = New System.Drawing.Size(800, 41)
        Me.Panel5.TabIndex = 0
        '
        'btnExcel
        '
        Me.btnExcel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnExcel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnExcel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnExcel.Image = My.Resources.Resources.MS_Excel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(170, 1)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(124, 35)
        Me.btnExcel.TabIndex = 3
        Me.btnExcel.Text = "انتقال به اكسل"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(266, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 35)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "بند:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGraph
        '
        Me.btnGraph.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnGraph.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnGraph.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnGraph.Image = My.Resources.Resources.gtStackedColumn
        Me.btnGraph.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGraph.Location = New System.Drawing.Point(294, 1)
        Me.btnGraph.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnGraph.Name = "btnGraph"
        Me.btnGraph.Size = New System.Drawing.Size(108, 35)
        Me.btnGraph.TabIndex = 2
        Me.btnGraph.Text = "نمایش نمودار"
        Me.btnGraph.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGraph.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.Image = My.Resources.Resources.print2
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(402, 1)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(89, 35)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "چ&اپ"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnSelect
        '
        Me.btnSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(491, 1)
        Me.btnSelect.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(121, 35)
        Me.btnSelect.TabIndex = 0
        Me.btnSelect.Text = "Ins: انتخاب"
        '
        'lblTotalItem
        '
        Me.lblTotalItem.BackColor = System.Drawing.Color.SlateGray
        Me.lblTotalItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTotalItem.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTotalItem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTotalItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalItem.Location = New System.Drawing.Point(158, 1)
        Me.lblTotalItem.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTotalItem.Name = "lblTotalItem"
        Me.lblTotalItem.ReadOnly = True
        Me.lblTotalItem.Size = New System.Drawing.Size(108, 31)
        Me.lblTotalItem.TabIndex = 5
        Me.lblTotalItem.Text = "0"
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(55, 1)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(103, 35)
        Me.btnEnd.TabIndex = 6
        Me.btnEnd.Text = " پایا&ن"
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Button1.Location = New System.Drawing.Point(612, 1)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 35)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Enter:جزئیات"
        '
        'DailyReportBindingSource
        '
        Me.DailyReportBindingSource.DataSource = Me.dsoTemp
        Me.DailyReportBindingSource.Position = 0
        '
        'dsoTemp
        '
        Me.dsoTemp.DataSetName = "dsTemp"
        Me.dsoTemp.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "توضیحات:"
        '
        'epMain
        '
        Me.epMain.ContainerControl = Me
        '
        'TmrRefresh
        '
        Me.TmrRefresh.Interval = 60000
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 80)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdDaryaftPardakht)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(810, 368)
        Me.SplitContainer1.SplitterDistance = 450
        Me.SplitContainer1.TabIndex = 1
        '
        'grdDaryaftPardakht
        '
        ' The report's lists take no new rows, as the other report lists (Mono's grid loses a list's rows beside a new row when the list changes under it)
        Me.grdDaryaftPardakht.AllowUserToAddRows = False
        Me.grdDaryaftPardakht.AutoGenerateColumns = False
        Me.grdDaryaftPardakht.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdDaryaftPardakht.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDaryaftPardakht.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.InDataGridViewTextBoxColumn, Me.BankInDataGridViewTextBoxColumn, Me.FromDataGridViewTextBoxColumn, Me.OutDataGridViewTextBoxColumn, Me.BankOutDataGridViewTextBoxColumn, Me.ToDataGridViewTextBoxColumn})
        Me.grdDaryaftPardakht.CurrentRowIndex = -1
        Me.grdDaryaftPardakht.DataMember = "DailyInOut"
        Me.grdDaryaftPardakht.DataSource = Me.DailyReportBindingSource
        Me.grdDaryaftPardakht.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDaryaftPardakht.EnabledExport = True
        Me.grdDaryaftPardakht.HasIDField = False
        Me.grdDaryaftPardakht.Location = New System.Drawing.Point(0, 22)
        Me.grdDaryaftPardakht.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grdDaryaftPardakht.Name = "grdDaryaftPardakht"
        Me.grdDaryaftPardakht.Size = New System.Drawing.Size(450, 314)
        Me.grdDaryaftPardakht.TabIndex = 4
        Me.grdDaryaftPardakht.VirtualMode = True
        '
        'InDataGridViewTextBoxColumn
        '
        Me.InDataGridViewTextBoxColumn.DataPropertyName = "In"
        Me.InDataGridViewTextBoxColumn.HeaderText = "مبلغ"
        Me.InDataGridViewTextBoxColumn.Name = "InDataGridViewTextBoxColumn"
        '
        'BankInDataGridViewTextBoxColumn
        '
        Me.BankInDataGridViewTextBoxColumn.DataPropertyName = "BankIn"
        Me.BankInDataGridViewTextBoxColumn.HeaderText = "بانک"
        Me.BankInDataGridViewTextBoxColumn.Name = "BankInDataGridViewTextBoxColumn"
        '
        'FromDataGridViewTextBoxColumn
        '
        Me.FromDataGridViewTextBoxColumn.DataPropertyName = "From"
        Me.FromDataGridViewTextBoxColumn.HeaderText = "دریافت از"
        Me.FromDataGridViewTextBoxColumn.Name = "FromDataGridViewTextBoxColumn"
        '
        'OutDataGridViewTextBoxColumn
        '
        Me.OutDataGridViewTextBoxColumn.DataPropertyName = "Out"
        Me.OutDataGridViewTextBoxColumn.HeaderText = "مبلغ"
        Me.OutDataGridViewTextBoxColumn.Name = "OutDataGridViewTextBoxColumn"
        '
        'BankOutDataGridViewTextBoxColumn
        '
        Me.BankOutDataGridViewTextBoxColumn.DataPropertyName = "BankOut"
        Me.BankOutDataGridViewTextBoxColumn.HeaderText = "بانک"
        Me.BankOutDataGridViewTextBoxColumn.Name = "BankOutDataGridViewTextBoxColumn"
        '
        'ToDataGridViewTextBoxColumn
        '
        Me.ToDataGridViewTextBoxColumn.DataPropertyName = "To"
        Me.ToDataGridViewTextBoxColumn.HeaderText = "پرداخت به"
        Me.ToDataGridViewTextBoxColumn.Name = "ToDataGridViewTextBoxColumn"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblBaghi)
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.lblPardakht)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.lblDaryaft)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 336)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(450, 32)
        Me.Panel7.TabIndex = 3
        '
        'lblBaghi
        '
        Me.lblBaghi.BackColor = System.Drawing.SystemColors.Control
        Me.lblBaghi.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblBaghi.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBaghi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaghi.Location = New System.Drawing.Point(118, 0)
        Me.lblBaghi.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.lblBaghi.Name = "lblBaghi"
        Me.lblBaghi.ReadOnly = True
        Me.lblBaghi.Size = New System.Drawing.Size(90, 32)
        Me.lblBaghi.TabIndex = 21
        Me.lblBaghi.Text = "0"
        Me.lblBaghi.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(208, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(17, 19)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "="
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPardakht
        '
        Me.lblPardakht.BackColor = System.Drawing.SystemColors.Control
        Me.lblPardakht.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblPardakht.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblPardakht.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPardakht.Location = New System.Drawing.Point(225, 0)
        Me.lblPardakht.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.lblPardakht.Name = "lblPardakht"
        Me.lblPardakht.ReadOnly = True
        Me.lblPardakht.Size = New System.Drawing.Size(82, 32)
        Me.lblPardakht.TabIndex = 18
        Me.lblPardakht.Text = "0"
        Me.lblPardakht.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(307, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(20, 27)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDaryaft
        '
        Me.lblDaryaft.BackColor = System.Drawing.SystemColors.Control
        Me.lblDaryaft.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblDaryaft.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDaryaft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDaryaft.Location = New System.Drawing.Point(327, 0)
        Me.lblDaryaft.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.lblDaryaft.Name = "lblDaryaft"
        Me.lblDaryaft.ReadOnly = True
        Me.lblDaryaft.Size = New System.Drawing.Size(82, 32)
        Me.lblDaryaft.TabIndex = 16
        Me.lblDaryaft.Text = "0"
        Me.lblDaryaft.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(409, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(41, 27)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "جمع:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(450, 22)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "مـــانـــده کــــل"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.grdMojodiBank)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel9)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.grdTalabkaran)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel8)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer2.Size = New System.Drawing.Size(356, 368)
        Me.SplitContainer2.SplitterDistance = 178
        Me.SplitContainer2.SplitterWidth = 1
        Me.SplitContainer2.TabIndex = 0
        '
        'grdMojodiBank
        '
        Me.grdMojodiBank.AllowUserToAddRows = False
        Me.grdMojodiBank.AutoGenerateColumns = False
        Me.grdMojodiBank.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMojodiBank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMojodiBank.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Title, Me.Value, Me.TotalIDDataGridViewTextBoxColumn, Me.ControlIDDataGridViewTextBoxColumn, Me.DetailID1DataGridViewTextBoxColumn, Me.DetailID2DataGridViewTextBoxColumn, Me.ValueDataGridViewTextBoxColumn1, Me.TitleDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn})
        Me.grdMojodiBank.CurrentRowIndex = -1
        Me.grdMojodiBank.DataMember = "TitleValue"
        Me.grdMojodiBank.DataSource = Me.DailyReportBindingSource
        Me.grdMojodiBank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMojodiBank.EnabledExport = True
        Me.grdMojodiBank.HasIDField = False
        Me.grdMojodiBank.Location = New System.Drawing.Point(0, 22)
        Me.grdMojodiBank.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grdMojodiBank.Name = "grdMojodiBank"
        Me.grdMojodiBank.Size = New System.Drawing.Size(356, 136)
        Me.grdMojodiBank.TabIndex = 5
        Me.grdMojodiBank.VirtualMode = True
        '
        'Title
        '
        Me.Title.DataPropertyName = "Title"
        Me.Title.HeaderText = "بانک"
        Me.Title.Name = "Title"
        '
        'Value
        '
        Me.Value.DataPropertyName = "Value"
        Me.Value.HeaderText = "موجودی"
        Me.Value.Name = "Value"
        Me.Value.ReadOnly = True
        '
        'TotalIDDataGridViewTextBoxColumn
        '
        Me.TotalIDDataGridViewTextBoxColumn.DataPropertyName = "TotalID"
        Me.TotalIDDataGridViewTextBoxColumn.HeaderText = "TotalID"
        Me.TotalIDDataGridViewTextBoxColumn.Name = "TotalIDDataGridViewTextBoxColumn"
        '
        'ControlIDDataGridViewTextBoxColumn
        '
        Me.ControlIDDataGridViewTextBoxColumn.DataPropertyName = "ControlID"
        Me.ControlIDDataGridViewTextBoxColumn.HeaderText = "ControlID"
        Me.ControlIDDataGridViewTextBoxColumn.Name = "ControlIDDataGridViewTextBoxColumn"
        '
        'DetailID1DataGridViewTextBoxColumn
        '
        Me.DetailID1DataGridViewTextBoxColumn.DataPropertyName = "DetailID1"
        Me.DetailID1DataGridViewTextBoxColumn.HeaderText = "DetailID1"
        Me.DetailID1DataGridViewTextBoxColumn.Name = "DetailID1DataGridViewTextBoxColumn"
        '
        'DetailID2DataGridViewTextBoxColumn
        '
        Me.DetailID2DataGridViewTextBoxColumn.DataPropertyName = "DetailID2"
        Me.DetailID2DataGridViewTextBoxColumn.HeaderText = "DetailID2"
        Me.DetailID2DataGridViewTextBoxColumn.Name = "DetailID2DataGridViewTextBoxColumn"
        '
        'ValueDataGridViewTextBoxColumn1
        '
        Me.ValueDataGridViewTextBoxColumn1.DataPropertyName = "Value"
        Me.ValueDataGridViewTextBoxColumn1.HeaderText = "Value"
        Me.ValueDataGridViewTextBoxColumn1.Name = "ValueDataGridViewTextBoxColumn1"
        Me.ValueDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'TitleDataGridViewTextBoxColumn
        '
        Me.TitleDataGridViewTextBoxColumn.DataPropertyName = "Title"
        Me.TitleDataGridViewTextBoxColumn.HeaderText = "Title"
        Me.TitleDataGridViewTextBoxColumn.Name = "TitleDataGridViewTextBoxColumn"
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.AccRialLabel7)
        Me.Panel9.Controls.Add(Me.Label15)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 158)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(356, 20)
        Me.Panel9.TabIndex = 4
        '
        'AccRialLabel7
        '
        Me.AccRialLabel7.BackColor = System.Drawing.SystemColors.Control
        Me.AccRialLabel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.AccRialLabel7.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccRialLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccRialLabel7.Location = New System.Drawing.Point(211, 0)
        Me.AccRialLabel7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.AccRialLabel7.Name = "AccRialLabel7"
        Me.AccRialLabel7.ReadOnly = True
        Me.AccRialLabel7.Size = New System.Drawing.Size(104, 32)
        Me.AccRialLabel7.TabIndex = 16
        Me.AccRialLabel7.Text = "0"
        Me.AccRialLabel7.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(315, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(41, 27)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "جمع:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(356, 22)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "موجودی آخر وقت بانک‌ها"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdTalabkaran
        '
        Me.grdTalabkaran.AllowUserToAddRows = False
        Me.grdTalabkaran.AutoGenerateColumns = False
        Me.grdTalabkaran.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdTalabkaran.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTalabkaran.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.ValueDataGridViewTextBoxColumn})
        Me.grdTalabkaran.CurrentRowIndex = -1
        Me.grdTalabkaran.DataMember = "Creditors"
        Me.grdTalabkaran.DataSource = Me.DailyReportBindingSource
        Me.grdTalabkaran.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTalabkaran.EnabledExport = True
        Me.grdTalabkaran.HasIDField = False
        Me.grdTalabkaran.Location = New System.Drawing.Point(0, 22)
        Me.grdTalabkaran.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grdTalabkaran.Name = "grdTalabkaran"
        Me.grdTalabkaran.Size = New System.Drawing.Size(356, 135)
        Me.grdTalabkaran.TabIndex = 5
        Me.grdTalabkaran.VirtualMode = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Title"
        Me.DataGridViewTextBoxColumn1.HeaderText = "شخص"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'ValueDataGridViewTextBoxColumn
        '
        Me.ValueDataGridViewTextBoxColumn.DataPropertyName = "Value"
        Me.ValueDataGridViewTextBoxColumn.HeaderText = "طلب"
        Me.ValueDataGridViewTextBoxColumn.Name = "ValueDataGridViewTextBoxColumn"
        Me.ValueDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.AccRialLabel4)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 157)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(356, 32)
        Me.Panel8.TabIndex = 4
        '
        'AccRialLabel4
        '
        Me.AccRialLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.AccRialLabel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.AccRialLabel4.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccRialLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccRialLabel4.Location = New System.Drawing.Point(211, 0)
        Me.AccRialLabel4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.AccRialLabel4.Name = "AccRialLabel4"
        Me.AccRialLabel4.ReadOnly = True
        Me.AccRialLabel4.Size = New System.Drawing.Size(104, 32)
        Me.AccRialLabel4.TabIndex = 16
        Me.AccRialLabel4.Text = "0"
        Me.AccRialLabel4.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(315, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(41, 27)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "جمع:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(356, 22)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "لیست طلب کاران"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DailyReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 26.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(810, 501)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlDown)
        Me.Controls.Add(Me.pnlUp)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DailyReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.StateCommon.Border.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.StateCommon.Border.Color2 = System.Drawing.SystemColors.InactiveCaption
        Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = 0
        Me.StateCommon.Border.Width = 0
        Me.StateCommon.Header.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StateCommon.Header.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Text = "گزارش نقدینگی روزانه "
        Me.pnlUp.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.tbRefreshMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlDown.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
#If False Then
        CType(Me.DailyReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
#End If
        CType(Me.dsoTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdDaryaftPardakht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.grdMojodiBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.grdTalabkaran, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DailyReportBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsoTemp As AccWinData.dsTemp
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FactorModdatDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbRefreshMin As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents epMain As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnGraph As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents lblTotalItem As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents AccRialLabel1 As FenletorLib.AccRialLabel
    Friend WithEvents lblPardakht As FenletorLib.AccRialLabel
    Friend WithEvents lblDaryaft As FenletorLib.AccRialLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblBaghi As FenletorLib.AccRialLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents AccRialLabel7 As FenletorLib.AccRialLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents AccRialLabel4 As FenletorLib.AccRialLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents grdDaryaftPardakht As AccWin.AccTools.azDataGridViw
    Friend WithEvents grdMojodiBank As AccWin.AccTools.azDataGridViw
    Friend WithEvents grdTalabkaran As AccWin.AccTools.azDataGridViw
    Friend WithEvents InDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankInDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankOutDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ControlIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailID1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailID2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
