' Exports the factor grid to Excel under the form's title, and defines the event data and handler
' signature used to request showing one factor by its ID and type.
Imports AccWin.AccTools

Partial Public Class FactorList
    Inherits AccWin.AccTools.BaseFormRad

    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        grdMain.ExportExcel(lblTitle.Text, True, True)
    End Sub


    <DebuggerStepThrough()>
    Public Class ShowFactorEvent
        Inherits EventArgs

        Private _Type As Integer
        Private _ID As Long

        Sub New(ID As Long, Type As AccTypes.FactorType)
            _Type = Type
            _ID = ID
        End Sub

        Public ReadOnly Property ID As Long
            Get
                Return _ID
            End Get
        End Property

        Public ReadOnly Property Type As AccTypes.FactorType
            Get
                ' The type is held as an Integer and cast back to the enum on each read.
                Return CType(_Type, AccTypes.FactorType)
            End Get
        End Property
    End Class

    Public Delegate Sub ShowFactorHandler(ByVal sender As Object, ByVal e As ShowFactorEvent)

End Class
