' Holds the private state of a ledger display form that derives from BaseFormRad: links to a
' ledger panel and a document search panel, filter strings, preselected item IDs, and running
' credit and debit totals, plus a public ShowDocument event typed by ShowDocHandler.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports AccWinData.dsDoc
Imports AccWinData.dsCheckMan
Imports AccWinData.dsAnbar
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData

Partial Public Class LedgerShow
    Inherits BaseFormRad

    Private components As System.ComponentModel.IContainer

    Private LastNumber As Long
    Private Recalc As Boolean
    Private _LedgerForm As LedgerPanel
    Private _SearchForm As DocSearchPanel
    Private _ShowFactorNum As Boolean
    Private _TableName As String
    Private _PreSelectItems() As Long
    Private _Filter As String
    Private _EndDateFilter As String

    ''' <summary>
    ''' Decimal keeps these credit and debit sums free of binary rounding when they are added up.
    ''' </summary>
    Private SumCreditPrev As Decimal
    Private SumDebitPrev As Decimal

    Private DocIDs As String

    Private dsoDoc As AccWinData.dsDoc

    Private UseRow As DataRow

    Private BypassKey As Boolean

    Public Event ShowDocument As ShowDocHandler

    Private frmSellFactorStatusShow As SellFactorStatusShow

    ''' <summary>
    ''' A second set of totals, separate from the earlier pair.
    ''' </summary>
    Private LastCreditSum As Decimal
    Private LastDebitSum As Decimal
    Private LastFirstCreditSum As Decimal
    Private LastFirstDebitSum As Decimal
End Class
