' Plain stand-in for the DataDynamics ActiveReports 3 report engine, viewer and PDF export, which
' cannot be had here. It runs the report's events and writes the controls' text as plain text; it
' is not a renderer. This file: the report class, its Document and the "PDF" export.

Namespace DataDynamics.ActiveReports

    ''' <summary>
    ''' Base class of a report. Run raises ReportStart, then writes the sections in the order they
    ''' were added, Detail once per record supplied by FetchData. The result is one page of text.
    ''' </summary>
    Public Class ActiveReport3
        Inherits System.ComponentModel.Component

        ''' <summary>Number of "─" characters written for a Line control.</summary>
        Private Const RuleWidth As Integer = 60

        Public Class FetchEventArgs
            Inherits EventArgs

            ''' <summary>True unless a FetchData handler sets it False to supply one more record.</summary>
            Public Property EOF As Boolean = True
        End Class

        Public Event ReportStart As EventHandler
        Public Event FetchData(sender As Object, eArgs As FetchEventArgs)

        Private _document As New Global.DataDynamics.ActiveReports.Document.Document()

        Public ReadOnly Property Sections As SectionCollection = New SectionCollection()

        Public ReadOnly Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
        End Property

        ''' <summary>syncDocument is ignored: the whole run is finished when Run returns.</summary>
        Public Sub Run(syncDocument As Boolean)
            _document = New Global.DataDynamics.ActiveReports.Document.Document()
            RaiseEvent ReportStart(Me, EventArgs.Empty)

            Dim lines As New List(Of String)
            For Each section As Section In Sections
                ' FetchDataEvent is the delegate field behind FetchData: Nothing when no handler
                ' is attached, and then Detail is written once.
                If TypeOf section Is Detail AndAlso FetchDataEvent IsNot Nothing Then
                    Do
                        Dim args As New FetchEventArgs()
                        RaiseEvent FetchData(Me, args)
                        If args.EOF Then Exit Do
                        WriteSection(section, lines)
                    Loop
                Else
                    WriteSection(section, lines)
                End If
            Next
            _document.Pages.Add(String.Join(vbCrLf, lines))
        End Sub

        ''' <summary>
        ''' Writes the visible controls of a visible section: controls with equal Top share a line,
        ''' ordered by Left, each text at the column its Left gives. A Line writes a rule on its own line and a
        ''' SubReport runs its report and inserts that report's lines at its place.
        ''' </summary>
        Private Shared Sub WriteSection(section As Section, lines As List(Of String))
            If Not section.Visible Then Return

            Dim texts As New List(Of KeyValuePair(Of Single, String))
            Dim rowTop As Single = 0
            Dim ordered = section.Controls.Where(Function(c) c.Visible).OrderBy(Function(c) c.Top).ThenBy(Function(c) c.Left)
            For Each control As ARControl In ordered
                If control.Top <> rowTop Then
                    FlushLine(texts, lines)
                    rowTop = control.Top
                End If

                If TypeOf control Is Line Then
                    FlushLine(texts, lines)
                    lines.Add(New String("─"c, RuleWidth))
                ElseIf TypeOf control Is SubReport Then
                    FlushLine(texts, lines)
                    Dim report As ActiveReport3 = DirectCast(control, SubReport).Report
                    If report IsNot Nothing Then
                        report.Run(False)
                        For Each page As String In report.Document.Pages
                            If page.Length > 0 Then lines.AddRange(page.Split(New String() {vbCrLf}, StringSplitOptions.None))
                        Next
                    End If
                ElseIf Not String.IsNullOrEmpty(control.PlainText) Then
                    texts.Add(New KeyValuePair(Of Single, String)(control.Left, control.PlainText))
                End If
            Next
            FlushLine(texts, lines)
        End Sub

        ''' <summary>
        ''' Each text starts at the column of its Left (ten columns an inch, a wide character taking
        ''' two), and at least two spaces after the text before it.
        ''' </summary>
        Private Shared Sub FlushLine(texts As List(Of KeyValuePair(Of Single, String)), lines As List(Of String))
            If texts.Count = 0 Then Return
            Dim line As New System.Text.StringBuilder()
            Dim width As Integer = 0
            For Each text As KeyValuePair(Of Single, String) In texts
                Dim column As Integer = CInt(text.Key * 10)
                Dim pad As Integer = If(width = 0, column, Math.Max(column - width, 2))
                line.Append(" "c, pad).Append(text.Value)
                width += pad + text.Value.Sum(Function(ch) If(AscW(ch) > &H2000, 2, 1))
            Next
            lines.Add(line.ToString())
            texts.Clear()
        End Sub

    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Document

    ''' <summary>The output of a run: one text per page.</summary>
    Public Class Document

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property Name As String

        Public ReadOnly Property Pages As List(Of String) = New List(Of String)

        ''' <summary>All pages, separated by a line holding a form feed.</summary>
        Public ReadOnly Property Text As String
            Get
                Return String.Join(vbCrLf & vbFormFeed & vbCrLf, Pages)
            End Get
        End Property

    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Export.Pdf

    ''' <summary>
    ''' Not a PDF writer: Export writes the document's plain text as UTF-8 to the given path,
    ''' whatever its extension.
    ''' </summary>
    Public Class PdfExport
        Implements IDisposable

        Public Sub Export(document As Global.DataDynamics.ActiveReports.Document.Document, filePath As String)
            System.IO.File.WriteAllText(filePath, document.Text, System.Text.Encoding.UTF8)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
