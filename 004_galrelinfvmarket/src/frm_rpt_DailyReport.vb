' Declares the Windows Forms controls and form-level state for a MetroFramework daily report
' window. The controls are labels, picture boxes, two date pickers, and buttons including three
' named for previous, current and next filtering. The designer attribute marks this class as one
' the Windows Form Designer maintains. The fields at the end hold the report data object, a date,
' a key string and a flag.
Imports System.ComponentModel
Imports galrelin.helper
Imports MetroFramework
Imports galrelin.helper.common.Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_rpt_DailyReport
    Inherits MetroFramework.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses,
    ''' and Friend exposes each control to any code in the same assembly.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CashInHandLastDay As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents bfilterNext As System.Windows.Forms.Button
    Friend WithEvents bfilterPrevious As System.Windows.Forms.Button
    Friend WithEvents bfilterCurrent As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' The picture boxes sit beside the labels as separate controls, so hiding or moving a figure's
    ''' label leaves its matching picture box unchanged unless code handles both.
    ''' </summary>
    Friend WithEvents plblnetSale As System.Windows.Forms.PictureBox
    Friend WithEvents plblNetSaleComm As System.Windows.Forms.PictureBox
    Friend WithEvents pExpenses As System.Windows.Forms.PictureBox
    Friend WithEvents pRecived As System.Windows.Forms.PictureBox
    Friend WithEvents pPayments As System.Windows.Forms.PictureBox
    Friend WithEvents pCashInHandLastDay As System.Windows.Forms.PictureBox
    Friend WithEvents plblCreditSale As System.Windows.Forms.PictureBox
    Friend WithEvents plblCreditSaleComm As System.Windows.Forms.PictureBox
    Friend WithEvents plblbCommReAmt As System.Windows.Forms.PictureBox
    Friend WithEvents plblbCommAmt As System.Windows.Forms.PictureBox
    Friend WithEvents plblpNetAmt As System.Windows.Forms.PictureBox
    Friend WithEvents plblpAmt As System.Windows.Forms.PictureBox
    Friend WithEvents pbEx2Amt As System.Windows.Forms.PictureBox
    Friend WithEvents pbEx1Amt As System.Windows.Forms.PictureBox
    Friend WithEvents pbPayAmt As System.Windows.Forms.PictureBox
    Friend WithEvents pbRentAmt As System.Windows.Forms.PictureBox
    Friend WithEvents pbDeffAmt As System.Windows.Forms.PictureBox
    Friend WithEvents pbEx4Amt As System.Windows.Forms.PictureBox
    Friend WithEvents pbEx3Amt As System.Windows.Forms.PictureBox
    Friend WithEvents pCashInHand As System.Windows.Forms.PictureBox
    Friend WithEvents plblTotalAmount As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents dtp2 As DateTimePicker
    Friend WithEvents dtp1 As DateTimePicker
    Friend WithEvents Button6 As Button
    Friend WithEvents UsrLog As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Label40 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label39 As Label

    ''' <summary>
    ''' A class-level Dim is Private, so only this class can read or set this field, and it stays
    ''' Nothing until assigned.
    ''' </summary>
    Dim keyCode As String

    ''' <summary>
    ''' Stays Nothing until assigned, so any code that reads its members first needs an instance
    ''' stored here.
    ''' </summary>
    Dim DailySaleDetail As fvMarketDailyReportData
    ''' <summary>
    ''' An unassigned Date field holds Date.MinValue, so code that reads it before setting it gets
    ''' that minimum value.
    ''' </summary>
    Dim initdate As Date
    ''' <summary>
    ''' Starts as False, and only assignments inside this class can change it.
    ''' </summary>
    Dim re_calculate_dtp As Boolean

End Class
