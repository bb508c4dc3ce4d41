' Runs the queries and the saves of the forms on one open connection.
Namespace Global.Utilidades

    Public Class ConexionBD

        Private _conexion As OleDbConnection

        Public Sub New(ByVal conexion As OleDbConnection)
            _conexion = conexion
        End Sub

        Public Function ConsultaBD_DataTable(ByVal sql As String) As DataTable
            Return Consulta(sql)
        End Function

        Public Function ConsultaBD_DataTableReader(ByVal sql As String) As DataTableReader
            Return Consulta(sql).CreateDataReader()
        End Function

        ''' <summary>
        ''' Inserts one row into tabla from a "campo = 'valor', ...;" list; when operadorSQL is True the
        ''' row is marked as belonging to tablaMigrada through codp.
        ''' </summary>
        Public Sub Insert_BD_Local(ByVal tabla As String, ByVal sentencia As String, ByVal tablaMigrada As String, _
                                   ByVal operadorSQL As Boolean, ByVal extra As String)
            Dim campos As New List(Of String)
            Dim valores As New List(Of String)
            For Each asignacion As String In Partir(sentencia.Trim().TrimEnd(";"c))
                Dim igual As Integer = asignacion.IndexOf("="c)
                campos.Add(asignacion.Substring(0, igual).Trim())
                valores.Add(asignacion.Substring(igual + 1).Trim())
            Next
            Dim parametros As New List(Of Object)
            If operadorSQL Then
                campos.Add("codp")
                valores.Add("?")
                parametros.Add(tablaMigrada)
            End If
            Ejecutar("INSERT INTO " & tabla & " (" & String.Join(", ", campos) & ") VALUES (" & String.Join(", ", valores) & ")", parametros.ToArray())
        End Sub

        ''' <summary>
        ''' Updates the rows of tabla that match condicion with a "campo = 'valor', ...;" list.
        ''' </summary>
        Public Sub Update_BD_Local(ByVal tabla As String, ByVal sentencia As String, ByVal tablaMigrada As String, _
                                   ByVal operadorSQL As Boolean, ByVal condicion As String, ByVal registrar As Boolean, _
                                   ByVal operacion As Integer, ByVal descripcion As String, ByVal extra As String, _
                                   ByVal codEmpleado As Long)
            Ejecutar("UPDATE " & tabla & " SET " & sentencia.Trim().TrimEnd(";"c) & " WHERE " & condicion)
        End Sub

        ''' <summary>Runs a query whose values go in as parameters, in the order of its "?" marks.</summary>
        Friend Function Consulta(ByVal sql As String, ByVal ParamArray valores() As Object) As DataTable
            Dim tabla As New DataTable
            Using lector As IDataReader = Comando(sql, valores).ExecuteReader()
                tabla.Load(lector)
            End Using
            Return tabla
        End Function

        Friend Function Ejecutar(ByVal sql As String, ByVal ParamArray valores() As Object) As Integer
            Return Comando(sql, valores).ExecuteNonQuery()
        End Function

        Private Function Comando(ByVal sql As String, ByVal valores() As Object) As IDbCommand
            Dim cmd As IDbCommand = _conexion.CreateCommand()
            cmd.CommandText = sql
            For Each valor As Object In valores
                Dim parametro As IDbDataParameter = cmd.CreateParameter()
                parametro.Value = valor
                cmd.Parameters.Add(parametro)
            Next
            Return cmd
        End Function

        ''' <summary>Splits texto at each comma that lies outside single quotes.</summary>
        Private Function Partir(ByVal texto As String) As List(Of String)
            Dim partes As New List(Of String)
            Dim entreComillas As Boolean = False
            Dim inicio As Integer = 0
            For i As Integer = 0 To texto.Length - 1
                If texto(i) = "'"c Then
                    entreComillas = Not entreComillas
                ElseIf texto(i) = ","c And Not entreComillas Then
                    partes.Add(texto.Substring(inicio, i - inicio))
                    inicio = i + 1
                End If
            Next
            partes.Add(texto.Substring(inicio))
            Return partes
        End Function

    End Class

End Namespace
