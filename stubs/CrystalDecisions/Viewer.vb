' Stand-in for CrystalDecisions.Windows.Forms: a viewer that shows a report document's parameter values, then its rows in a grid.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
    End Enum

    ''' <summary>
    ''' The viewer's page area; it holds a tab control with one tab per shown report.
    ''' </summary>
    Public Class PageView
        Inherits Control
    End Class

    Public Class CrystalReportViewer
        Inherits UserControl

        ''' <summary>
        ''' The tool strip stays empty, while Crystal's viewer toolbar has print, export and
        ''' navigation buttons.
        ''' </summary>
        Private ReadOnly _toolStrip As New ToolStrip
        Private ReadOnly _pageView As New PageView
        Private ReadOnly _tabs As New TabControl
        Private ReadOnly _page As New TabPage
        Private ReadOnly _parameters As New ListBox
        Private ReadOnly _rows As New DataGridView
        Private _reportSource As Object

        ''' <summary>
        ''' This value is stored but not applied, and no side panel is ever built.
        ''' </summary>
        Public Property ToolPanelView As ToolPanelViewType

        Public Sub New()
            _parameters.Dock = DockStyle.Top
            _parameters.IntegralHeight = False
            _rows.Dock = DockStyle.Fill
            _rows.ReadOnly = True
            _rows.AllowUserToAddRows = False
            _rows.AllowUserToDeleteRows = False
            _page.Controls.Add(_rows)
            _page.Controls.Add(_parameters)
            _tabs.Dock = DockStyle.Fill
            _tabs.TabPages.Add(_page)
            _pageView.Dock = DockStyle.Fill
            _pageView.Controls.Add(_tabs)
            _toolStrip.Dock = DockStyle.Top
            Controls.Add(_pageView)
            Controls.Add(_toolStrip)
        End Sub

        ''' <summary>
        ''' The document is read again on every Refresh, so later parameter changes show up.
        ''' </summary>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                ShowReport()
            End Set
        End Property

        Public Overrides Sub Refresh()
            ShowReport()
            MyBase.Refresh()
        End Sub

        Private Sub ShowReport()
            Dim doc As ReportDocument = TryCast(_reportSource, ReportDocument)
            _parameters.Items.Clear()
            _rows.DataSource = Nothing
            If doc Is Nothing Then
                _page.Text = ""
                Return
            End If
            _page.Text = doc.ReportName
            For Each line As String In doc.ParameterLines()
                _parameters.Items.Add(line)
            Next
            _parameters.Height = _parameters.ItemHeight * Math.Max(1, _parameters.Items.Count) + 6
            Dim views As List(Of System.Data.DataView) = doc.Database.Tables.Views()
            If views.Count > 0 Then
                ' Only the first table that has data is shown, as a plain grid; Crystal's viewer
                ' renders the whole report layout.
                _rows.DataSource = views(0)
            End If
        End Sub
    End Class

End Namespace
