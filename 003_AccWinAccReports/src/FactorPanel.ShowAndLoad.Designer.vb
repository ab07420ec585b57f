Partial Class FactorPanel
    Inherits AccTools.BaseForm

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbGroupBy As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents pnlProject As System.Windows.Forms.Panel
    Public WithEvents acProject As AccTools.AccAccountFull
    Public WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents pnlCostCenter As System.Windows.Forms.Panel
    Public WithEvents acCostCenter As AccTools.AccAccountFull
    Public WithEvents lblCostCenter As System.Windows.Forms.Label
    Friend WithEvents cbProject As System.Windows.Forms.CheckBox
    Friend WithEvents cbCostCenter As System.Windows.Forms.CheckBox
    Friend WithEvents cbByUserNumber As System.Windows.Forms.CheckBox
    Friend WithEvents cbUseKharid As System.Windows.Forms.CheckBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
End Class
