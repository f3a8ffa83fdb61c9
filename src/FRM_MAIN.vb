' Declares the main form's private state: three groups of thread handles, the worker objects
' beside them, two collections and a table name.
Imports FirebirdSql.Data.FirebirdClient
Imports EnhancedGlassButton
Imports Framework.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private oAddSymbols As ClassAddSymbols
    Private oAddUpdateSymbolsData As ClassAddUpdateSymbolsData

    ''' <summary>
    ''' These seven thread fields match the seven in the next group member for member and differ
    ''' only in the BT or AT prefix.
    ''' </summary>
    Private tBTAddSymbols As Threading.Thread
    Private tBTAddSymbolsData As Threading.Thread
    Private tBTPopUpAddSymbolsData As Threading.Thread
    Private tBTPopUpUpdateSymbolsData As Threading.Thread
    Private tToolBTPopUpAddSymbolsData As Threading.Thread
    Private tToolBTPopUpUpdateSymbolsData As Threading.Thread
    Private tBTAutoUpdateSymbolsData As Threading.Thread

    Private tATAddSymbols As Threading.Thread
    Private tATAddSymbolsData As Threading.Thread
    Private tATPopUpAddSymbolsData As Threading.Thread
    Private tATPopUpUpdateSymbolsData As Threading.Thread
    Private tToolATPopUpAddSymbolsData As Threading.Thread
    Private tToolATPopUpUpdateSymbolsData As Threading.Thread
    Private tATAutoUpdateSymbolsData As Threading.Thread

    ''' <summary>
    ''' Each of these two lines pairs a thread field with a worker object field, as does the pair
    ''' below.
    ''' </summary>
    Private tSTAddSymbols As Threading.Thread
    Private oSTSymbols As ClassStockSplits

    Private tQuote As Threading.Thread
    Private oQuote As ClassStockQuote
    ''' <summary>
    ''' At class level, Dim makes this field private, like the fields around it.
    ''' </summary>
    Dim sStockQuoteCollection As String

    ''' <summary>
    ''' Visual Basic Collection objects are one-based and hold items typed as Object.
    ''' </summary>
    Private cSelectedStocks As Collection
    Private dgSplitTableSelectedItems As Collection

    Private TableName As String

End Class
