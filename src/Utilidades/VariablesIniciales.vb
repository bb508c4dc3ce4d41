' The suite's start-up values; this form only creates it.
Namespace Global.Utilidades

    Public Class VariablesIniciales
    End Class

End Namespace
