' Plain stand-in for the DataDynamics ActiveReports 3 report engine, viewer and PDF export, which
' cannot be had here. It runs the report's events and writes the controls' text as plain text; it
' is not a renderer. This file: the viewer (a read-only text box under a tool strip) and its toolbar.

Namespace DataDynamics.ActiveReports.Toolbar

    Public Enum ButtonStyle
        Text
        Icon
        TextAndIcon
    End Enum

    ''' <summary>A toolbar entry. A tool with an empty Caption is shown as a separator.</summary>
    Public Class Tool
        Private _caption As String = ""
        Private _toolTip As String = ""

        ''' <summary>Raised when Caption or ToolTip changes.</summary>
        Public Event Changed As EventHandler

        Public Property Id As Integer

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    ''' <summary>ImageIndex and ButtonStyle are kept for the callers; buttons always show their Caption.</summary>
    Public Class Button
        Inherits Tool

        Public Property ImageIndex As Integer = -1
        Public Property ButtonStyle As ButtonStyle
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs

        Public Sub New(tool As Tool)
            Me.Tool = tool
        End Sub

        Public ReadOnly Property Tool As Tool
    End Class

    ''' <summary>The toolbar's tools in display order. Changed is raised when the list or a tool changes.</summary>
    Public Class Tools
        Inherits System.Collections.ObjectModel.Collection(Of Tool)

        Public Event Changed As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As Tool)
            MyBase.InsertItem(index, item)
            AddHandler item.Changed, AddressOf OnChanged
            OnChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Me(index).Changed, AddressOf OnChanged
            MyBase.RemoveItem(index)
            OnChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub OnChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The type of Viewer.Toolbar: its font and tools, starting with 24 default tools (Ids 0 to 23).</summary>
    Public Class ToolbarSettings
        Private Shared ReadOnly DefaultCaptions As String() = {
            "Table of Contents", "", "Print", "", "Copy", "", "Find", "",
            "Single Page", "Multiple Pages", "Continuous", "", "Zoom Out", "Zoom In", "Zoom", "",
            "Previous Page", "Next Page", "Page", "", "Back", "Forward", "", "Annotations"}

        Private _font As Font

        ''' <summary>Raised when Font or the tools change.</summary>
        Public Event Changed As EventHandler

        Public Sub New()
            For index As Integer = 0 To DefaultCaptions.Length - 1
                Dim tool As Tool = If(DefaultCaptions(index) = "", New Tool(), New Button())
                tool.Id = index
                tool.Caption = DefaultCaptions(index)
                tool.ToolTip = DefaultCaptions(index)
                Tools.Add(tool)
            Next
            AddHandler Tools.Changed, AddressOf OnChanged
        End Sub

        Public ReadOnly Property Tools As Tools = New Tools()

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub OnChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Viewer

    Public Enum ViewType
        Normal
        MultiplePage
        Continuous
    End Enum

    ''' <summary>Page layout settings, kept for the callers; the text view ignores them.</summary>
    Public Class ReportViewerSettings
        Public Property CurrentPage As Integer
        Public Property MultiplePageCols As Integer = 1
        Public Property MultiplePageRows As Integer = 1
        Public Property ViewType As ViewType
    End Class

    ''' <summary>Table of contents settings, kept for the callers; no table of contents is shown.</summary>
    Public Class TableOfContentsSettings
        Public Property Text As String = "Table Of Contents"
        Public Property Width As Integer = 200
    End Class

    ''' <summary>
    ''' Shows the document's text in a read-only text box under a tool strip holding one button per
    ''' toolbar tool (named "tool" and its Id). Clicking a button raises ToolClick; the tools do
    ''' nothing else.
    ''' </summary>
    Public Class Viewer
        Inherits UserControl

        Private ReadOnly _toolStrip As New ToolStrip()
        Private ReadOnly _textBox As New System.Windows.Forms.TextBox()
        Private _document As Global.DataDynamics.ActiveReports.Document.Document

        Public Event ToolClick(sender As Object, e As Global.DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs)

        Public Sub New()
            _textBox.Name = "txtDocument"
            _textBox.Multiline = True
            _textBox.ReadOnly = True
            _textBox.ScrollBars = ScrollBars.Both
            _textBox.WordWrap = False
            _textBox.Font = New Font(FontFamily.GenericMonospace, 9.0!)
            _textBox.Dock = DockStyle.Fill
            _toolStrip.Name = "toolStrip"
            _toolStrip.Dock = DockStyle.Top
            _toolStrip.LayoutStyle = ToolStripLayoutStyle.Flow
            ' The strip is added last so that docking places it first, above the text box.
            Controls.Add(_textBox)
            Controls.Add(_toolStrip)
            AddHandler Toolbar.Changed, AddressOf RebuildToolStrip
            RebuildToolStrip(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property ReportViewer As ReportViewerSettings = New ReportViewerSettings()
        Public ReadOnly Property TableOfContents As TableOfContentsSettings = New TableOfContentsSettings()
        Public Property TabTitleLength As Integer
        Public ReadOnly Property Toolbar As Global.DataDynamics.ActiveReports.Toolbar.ToolbarSettings = New Global.DataDynamics.ActiveReports.Toolbar.ToolbarSettings()

        Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(value As Global.DataDynamics.ActiveReports.Document.Document)
                _document = value
                _textBox.Text = If(value Is Nothing, "", value.Text)
                _textBox.Select(0, 0)
            End Set
        End Property

        Private Sub RebuildToolStrip(sender As Object, e As EventArgs)
            _toolStrip.SuspendLayout()
            _toolStrip.Items.Clear()
            If Toolbar.Font IsNot Nothing Then _toolStrip.Font = Toolbar.Font
            For Each tool As Global.DataDynamics.ActiveReports.Toolbar.Tool In Toolbar.Tools
                If String.IsNullOrEmpty(tool.Caption) Then
                    _toolStrip.Items.Add(New ToolStripSeparator() With {.Name = "tool" & tool.Id})
                Else
                    Dim item As New ToolStripButton(tool.Caption) With {.Name = "tool" & tool.Id, .ToolTipText = tool.ToolTip, .Tag = tool}
                    AddHandler item.Click, AddressOf ToolButton_Click
                    _toolStrip.Items.Add(item)
                End If
            Next
            _toolStrip.ResumeLayout()
        End Sub

        Private Sub ToolButton_Click(sender As Object, e As EventArgs)
            Dim tool = DirectCast(DirectCast(sender, ToolStripItem).Tag, Global.DataDynamics.ActiveReports.Toolbar.Tool)
            RaiseEvent ToolClick(Me, New Global.DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs(tool))
        End Sub

    End Class

End Namespace
