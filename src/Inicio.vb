''' <summary>
''' Runs a new frm_Principal as the main form, and closing that form ends the program.
''' </summary>
Module Inicio
    Sub Main()
        Application.Run(New frm_Principal())
    End Sub
End Module
