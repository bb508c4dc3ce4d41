' Test helpers: fresh sample data for each test, the form as Sub Main creates it with Load raised
' (Shown, and so the licence check, only where a test asks for it), its private handlers, and a
' watcher that records and answers the modal dialogs a step opens.
Imports System.Reflection
Imports Mono.Data.Sqlite

Public MustInherit Class Entorno

    Protected Const Privado As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New()
        Dim carpeta As String = AppDomain.CurrentDomain.BaseDirectory
        IO.Directory.SetCurrentDirectory(carpeta)
        For Each nombre As String In {"BaseDatos", "FBaseConf"}
            Dim ruta As String = IO.Path.Combine(carpeta, nombre & ".accdb")
            IO.File.Delete(ruta)
            Using cn As New SqliteConnection("Data Source=" & ruta)
                cn.Open()
                Using cmd As SqliteCommand = cn.CreateCommand()
                    cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(carpeta, nombre & ".sql"))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Next
    End Sub

    Protected Function Abrir() As frm_Principal
        Dim f As New frm_Principal()
        Dim h As IntPtr = f.Handle
        f.GetType().GetMethod("OnLoad", Privado).Invoke(f, {EventArgs.Empty})
        Return f
    End Function

    Protected Sub Pulsar(ByVal f As Object, ByVal metodo As String, Optional ByVal args As EventArgs = Nothing)
        f.GetType().GetMethod(metodo, Privado).Invoke(f, {f, If(args, EventArgs.Empty)})
    End Sub

    Protected Function Campo(ByVal f As Object, ByVal nombre As String) As Object
        Return f.GetType().GetField(nombre, Privado).GetValue(f)
    End Function

    Protected Function Datos(ByVal sql As String) As DataTable
        Dim cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=BaseDatos.accdb")
        cn.Open()
        Dim dt As DataTable = New Utilidades.ConexionBD(cn).ConsultaBD_DataTable(sql)
        cn.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Runs paso; each modal dialog it opens has its title recorded, then is handed to responder
    ''' (or closed when responder is Nothing). Returns the titles in order.
    ''' </summary>
    Protected Function Dialogos(ByVal paso As Action, Optional ByVal responder As Action(Of Form) = Nothing) As List(Of String)
        Dim titulos As New List(Of String)
        Dim vistos As New HashSet(Of Form)
        Dim reloj As New Timer With {.Interval = 200}
        AddHandler reloj.Tick, Sub()
                                   For Each d As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If d.Modal AndAlso vistos.Add(d) Then
                                           titulos.Add(d.Text)
                                           If responder Is Nothing Then d.Close() Else responder(d)
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        paso()
        reloj.Stop()
        Return titulos
    End Function

End Class
