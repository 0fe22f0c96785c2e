''' <summary>
''' Version information dialog shown by ClsMsp.VersionInformation: the running program's name and
''' version, the version picture and the icon.
''' </summary>
Public Class AbxVerInf

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        Me.Icon = ClsMy.MyIcon
        Me.picVerGif.Image = ClsMy.MyVerGif
        Me.lblProductName.Text = Application.ProductName
        Me.lblVersion.Text = "Version " & Application.ProductVersion

    End Sub

End Class
