' The suite's touch panel; this form only declares one.
Namespace Global.PanelTactil

    Public Class ObjetoPanel
        Inherits Panel
    End Class

End Namespace
