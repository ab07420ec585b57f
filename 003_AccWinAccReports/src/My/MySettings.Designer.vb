Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property AccCodeColumnWidth() As Integer
            Get
                Return CType(Me("AccCodeColumnWidth"),Integer)
            End Get
            Set
                Me("AccCodeColumnWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("75")>  _
        Public Property DateColumnWidth() As Integer
            Get
                Return CType(Me("DateColumnWidth"),Integer)
            End Get
            Set
                Me("DateColumnWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property DocNoColumnWidth() As Integer
            Get
                Return CType(Me("DocNoColumnWidth"),Integer)
            End Get
            Set
                Me("DocNoColumnWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("110")>  _
        Public Property NumberColumnWidth() As Integer
            Get
                Return CType(Me("NumberColumnWidth"),Integer)
            End Get
            Set
                Me("NumberColumnWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BalanceDescription() As String
            Get
                Return CType(Me("BalanceDescription"),String)
            End Get
            Set
                Me("BalanceDescription") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LedgerDescription() As String
            Get
                Return CType(Me("LedgerDescription"),String)
            End Get
            Set
                Me("LedgerDescription") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastDocExportFile() As String
            Get
                Return CType(Me("LastDocExportFile"),String)
            End Get
            Set
                Me("LastDocExportFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("شماره: ")>  _
        Public Property FactorSerial() As String
            Get
                Return CType(Me("FactorSerial"),String)
            End Get
            Set
                Me("FactorSerial") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LengerShowSellFactorFlags() As Integer
            Get
                Return CType(Me("LengerShowSellFactorFlags"),Integer)
            End Get
            Set
                Me("LengerShowSellFactorFlags") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WareSortOn() As Integer
            Get
                Return CType(Me("WareSortOn"),Integer)
            End Get
            Set
                Me("WareSortOn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Unchecked")>  _
        Public Property cbLengerShowSellFactor() As Global.System.Windows.Forms.CheckState
            Get
                Return CType(Me("cbLengerShowSellFactor"),Global.System.Windows.Forms.CheckState)
            End Get
            Set
                Me("cbLengerShowSellFactor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCIncludeDocumented() As Boolean
            Get
                Return CType(Me("DCIncludeDocumented"),Boolean)
            End Get
            Set
                Me("DCIncludeDocumented") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCIncludeNonOutput() As Boolean
            Get
                Return CType(Me("DCIncludeNonOutput"),Boolean)
            End Get
            Set
                Me("DCIncludeNonOutput") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderBuy() As Boolean
            Get
                Return CType(Me("DCOrderBuy"),Boolean)
            End Get
            Set
                Me("DCOrderBuy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderHavaleh() As Boolean
            Get
                Return CType(Me("DCOrderHavaleh"),Boolean)
            End Get
            Set
                Me("DCOrderHavaleh") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderMah() As Boolean
            Get
                Return CType(Me("DCOrderMah"),Boolean)
            End Get
            Set
                Me("DCOrderMah") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderNaghdi() As Boolean
            Get
                Return CType(Me("DCOrderNaghdi"),Boolean)
            End Get
            Set
                Me("DCOrderNaghdi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderNamoshakhas() As Boolean
            Get
                Return CType(Me("DCOrderNamoshakhas"),Boolean)
            End Get
            Set
                Me("DCOrderNamoshakhas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderRouz() As Boolean
            Get
                Return CType(Me("DCOrderRouz"),Boolean)
            End Get
            Set
                Me("DCOrderRouz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderSell() As Boolean
            Get
                Return CType(Me("DCOrderSell"),Boolean)
            End Get
            Set
                Me("DCOrderSell") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderVariz() As Boolean
            Get
                Return CType(Me("DCOrderVariz"),Boolean)
            End Get
            Set
                Me("DCOrderVariz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCOrderVaznPool() As Boolean
            Get
                Return CType(Me("DCOrderVaznPool"),Boolean)
            End Get
            Set
                Me("DCOrderVaznPool") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowAccRem() As Boolean
            Get
                Return CType(Me("DCShowAccRem"),Boolean)
            End Get
            Set
                Me("DCShowAccRem") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowControl() As Boolean
            Get
                Return CType(Me("DCShowControl"),Boolean)
            End Get
            Set
                Me("DCShowControl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowCredit() As Boolean
            Get
                Return CType(Me("DCShowCredit"),Boolean)
            End Get
            Set
                Me("DCShowCredit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowDebit() As Boolean
            Get
                Return CType(Me("DCShowDebit"),Boolean)
            End Get
            Set
                Me("DCShowDebit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowDetails1() As Boolean
            Get
                Return CType(Me("DCShowDetails1"),Boolean)
            End Get
            Set
                Me("DCShowDetails1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowDetails2() As Boolean
            Get
                Return CType(Me("DCShowDetails2"),Boolean)
            End Get
            Set
                Me("DCShowDetails2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowNonCheques() As Boolean
            Get
                Return CType(Me("DCShowNonCheques"),Boolean)
            End Get
            Set
                Me("DCShowNonCheques") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowNonOrders() As Boolean
            Get
                Return CType(Me("DCShowNonOrders"),Boolean)
            End Get
            Set
                Me("DCShowNonOrders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DCShowTotals() As Boolean
            Get
                Return CType(Me("DCShowTotals"),Boolean)
            End Get
            Set
                Me("DCShowTotals") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DebitCreditPersonsShowBrief() As Boolean
            Get
                Return CType(Me("DebitCreditPersonsShowBrief"),Boolean)
            End Get
            Set
                Me("DebitCreditPersonsShowBrief") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LedgerAutoSaveDescription() As Boolean
            Get
                Return CType(Me("LedgerAutoSaveDescription"),Boolean)
            End Get
            Set
                Me("LedgerAutoSaveDescription") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LedgerDescriptionFromPeronInfo() As Boolean
            Get
                Return CType(Me("LedgerDescriptionFromPeronInfo"),Boolean)
            End Get
            Set
                Me("LedgerDescriptionFromPeronInfo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PrintDoc_cbFirstTotals() As Boolean
            Get
                Return CType(Me("PrintDoc_cbFirstTotals"),Boolean)
            End Get
            Set
                Me("PrintDoc_cbFirstTotals") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PrintDoc_cbShowCredit() As Boolean
            Get
                Return CType(Me("PrintDoc_cbShowCredit"),Boolean)
            End Get
            Set
                Me("PrintDoc_cbShowCredit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PrintDoc_cbShowDebit() As Boolean
            Get
                Return CType(Me("PrintDoc_cbShowDebit"),Boolean)
            End Get
            Set
                Me("PrintDoc_cbShowDebit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property WareBalanceMultilevel() As Boolean
            Get
                Return CType(Me("WareBalanceMultilevel"),Boolean)
            End Get
            Set
                Me("WareBalanceMultilevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property WareHamlInSepRow() As Boolean
            Get
                Return CType(Me("WareHamlInSepRow"),Boolean)
            End Get
            Set
                Me("WareHamlInSepRow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property WareHamlOutSepRow() As Boolean
            Get
                Return CType(Me("WareHamlOutSepRow"),Boolean)
            End Get
            Set
                Me("WareHamlOutSepRow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property WareReportUseUnit2() As Boolean
            Get
                Return CType(Me("WareReportUseUnit2"),Boolean)
            End Get
            Set
                Me("WareReportUseUnit2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property WareShowF9Checked() As Boolean
            Get
                Return CType(Me("WareShowF9Checked"),Boolean)
            End Get
            Set
                Me("WareShowF9Checked") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,14330;Initial Catalog=""AccWin 1405"";User ID=sa;Password=AccWin")>  _
        Public ReadOnly Property dordevel_dan_2015ConnectionString() As String
            Get
                Return CType(Me("dordevel_dan_2015ConnectionString"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.AccWin.AccReports.My.MySettings
            Get
                Return Global.AccWin.AccReports.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
