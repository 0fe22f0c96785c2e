Partial Public Class ARptChidoTension
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "デザイナで設定するコントロール定義"
#End Region


End Class
