Partial Public Class ARptMain
    Inherits DataDynamics.ActiveReports.ActiveReport3

End Class
