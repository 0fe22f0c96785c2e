' Plain stand-in for the DataDynamics ActiveReports 3 report engine, viewer and PDF export, which
' cannot be had here. It runs the report's events and writes the controls' text as plain text; it
' is not a renderer. This file: sections, controls and their collections.

Namespace DataDynamics.ActiveReports

    Public Enum TextAlignment
        Left
        Center
        Right
        Justify
    End Enum

    ''' <summary>Base of the report controls. Left and Top are in inches.</summary>
    Public MustInherit Class ARControl
        Public Property Name As String = ""
        Public Property Visible As Boolean = True
        Public Property Left As Single
        Public Property Top As Single

        ''' <summary>The text a run writes for this control; empty for controls without text.</summary>
        Friend Overridable ReadOnly Property PlainText As String
            Get
                Return ""
            End Get
        End Property
    End Class

    Public Class TextBox
        Inherits ARControl

        Public Property Text As String = ""

        ''' <summary>Kept for the callers; the plain text output is not aligned.</summary>
        Public Property Alignment As TextAlignment

        Friend Overrides ReadOnly Property PlainText As String
            Get
                Return Text
            End Get
        End Property
    End Class

    Public Class Label
        Inherits ARControl

        Public Property Text As String = ""

        Friend Overrides ReadOnly Property PlainText As String
            Get
                Return Text
            End Get
        End Property
    End Class

    ''' <summary>Written as a rule of "─" characters on its own line.</summary>
    Public Class Line
        Inherits ARControl
    End Class

    ''' <summary>When Report is set, the report is run and its lines are written at this place.</summary>
    Public Class SubReport
        Inherits ARControl

        Public Property Report As ActiveReport3
    End Class

    Public Class ControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of ARControl)

        Public Sub AddRange(controls As ARControl())
            For Each control As ARControl In controls
                Add(control)
            Next
        End Sub

        ''' <summary>The first control with exactly this Name, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As ARControl
            Get
                Return Me.FirstOrDefault(Function(c) c.Name = name)
            End Get
        End Property
    End Class

    Public MustInherit Class Section
        Public Property Name As String = ""
        Public Property Visible As Boolean = True
        Public ReadOnly Property Controls As ControlCollection = New ControlCollection()
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class GroupHeader
        Inherits Section
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

    Public Class SectionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Section)
    End Class

End Namespace
