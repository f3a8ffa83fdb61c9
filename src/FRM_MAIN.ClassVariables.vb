' Holds FRM_MAIN's per-form state: string names and zero-initialised integer counters grouped by
' table, plus the constructor and disposal. Every field is an instance field, so each form
' instance gets its own copy. The constructor builds the designer controls, and Dispose releases
' the designer component container before the base form cleans up.
Option Explicit On
Imports Framework.DB.SQL
Imports FirebirdSql.Data.FirebirdClient
Imports Framework.Logging.Log
Imports System.Math
Imports EnhancedGlassButton
Imports mshtml
Imports System.Drawing

Partial Public Class FRM_MAIN
    Inherits System.Windows.Forms.Form

#Region "Class Variables"
#Region "Basic Table"
    Private sBASICTABLE As String = "BASICTABLE"
    ''' <summary>
    ''' These names are Public, so code outside this partial class can read or reassign them. Each
    ''' one starts as fixed text set when the form is constructed.
    ''' </summary>
    Public tBTAddSymbolsName As String = "tBTAddSymbolsThread"
    Public tBTAddSymbolsDataName As String = "tBTAddSymbolsDataThread"
    Public tBTPopUpAddSymbolsDataName As String = "tBTPopUpAddSymbolsDataThread"
    Public tBTPopUpUpdateSymbolsDataName As String = "tBTPopUpUpdateSymbolsDataThread"
    Public tToolBTPopUpAddSymbolsDataName As String = "tToolBTPopUpAddSymbolsDataThread"
    Public tToolBTPopUpUpdateSymbolsDataName As String = "tToolBTPopUpUpdateSymbolsDataThread"
    Public tBTAutoUpdateSymbolsDataName As String = "tBTAutoUpdateSymbolsDataThread"
    ''' <summary>
    ''' Each counter is zero when a new form instance is created. Nothing in this part of the class
    ''' changes them.
    ''' </summary>
    Private iBTTotalAddSymbols As Integer = 0
    Private iBTTotalAddSymbolsData As Integer = 0
    Private iBTTotalPopUpAddSymbolsData As Integer = 0
    Private iBTTotalPopUpUpdateSymbols As Integer = 0
    Private iToolBTTotalPopUpAddSymbolsData As Integer = 0
    Private iToolBTTotalPopUpUpdateSymbols As Integer = 0
    Private iBTAutoUpdateSymbols As Integer = 0
#End Region
#Region "Advance Table"
    Private sADVANCETABLE As String = "ADVANCETABLE"
    Public tATAddSymbolsName As String = "tATAddSymbolsThread"
    Public tATAddSymbolsDataName As String = "tATAddSymbolsDataThread"
    Public tATPopUpAddSymbolsDataName As String = "tATPopUpAddSymbolsNameThread"
    Public tATPopUpUpdateSymbolsDataName As String = "tATPopUpUpdateSymbolsDataThread"
    Public tToolATPopUpAddSymbolsDataName As String = "tToolATPopUpAddSymbolsNameThread"
    Public tToolATPopUpUpdateSymbolsDataName As String = "tToolATPopUpUpdateSymbolsDataThread"
    Public tATAutoUpdateSymbolsDataName As String = "tATAutoUpdateSymbolsDataThread"
    Private iATTotalAddSymbols As Integer = 0
    Private iATTotalAddSymbolsData As Integer = 0
    Private iATTotalPopUpAddSymbolsData As Integer = 0
    Private iATTotalPopUpUpdateSymbols As Integer = 0
    Private iToolATTotalPopUpAddSymbolsData As Integer = 0
    Private iToolATTotalPopUpUpdateSymbols As Integer = 0
    Private iATAutoUpdateSymbols As Integer = 0
#End Region
#Region "Split/Bonus Table"
    ''' <summary>
    ''' The Split/Bonus group has a table name and counters but no Public name strings, unlike the
    ''' two groups above.
    ''' </summary>
    Private sSPLITTABLE As String = "SPLITTABLE"
    Private iSTTotalAddSymbols As Integer = 0
    Private iSTTotalAddSymbolsData As Integer = 0
    Private iSTTotalUpdateSymbols As Integer = 0
#End Region

    Private iTotalQuote As Integer = 0

    Private iSelectedStocksCount As Integer = 0

#End Region

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            ' The component container is released only on an explicit Dispose call (disposing is
            ' True), not during finalization, and only when the designer created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
