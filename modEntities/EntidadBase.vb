Imports System.Reflection

''' <summary>
''' Base of every table entity. Each entity class is named as its table and has one property per
''' column (same name); the other properties (v_ display values, related objects, child lists) are
''' not stored. Foreign keys hold 0 for "none". EstadoFila: "N" new, "U" modified, "D" deleted,
''' " " as loaded.
''' </summary>
Public MustInherit Class EntidadBase

    Public Property id As Integer
    Public Property EstadoFila As Char = " "c

    ''' <summary>Stored columns of each table (without id), by database and table.</summary>
    Private Shared ReadOnly columnasTabla As New Dictionary(Of String, List(Of PropertyInfo))

    ''' <summary>The session's shared connection, used by lazy related objects and lists.</summary>
    Protected Shared ReadOnly Property Conexion As MySqlConnection
        Get
            Return ClsVariablesSesion.Instancia.getConn
        End Get
    End Property

    Private ReadOnly Property Tabla As String
        Get
            Return Me.GetType.Name
        End Get
    End Property

#Region "Adicionales"
    Private _Adicional As adicional
    ''' <summary>Serialized extra values; stored in the adicionales column where the table has one.</summary>
    Public Property Adicional As adicional
        Get
            If _Adicional Is Nothing Then _Adicional = New adicional("")
            Return _Adicional
        End Get
        Set(value As adicional)
            _Adicional = value
        End Set
    End Property

    ''' <summary>Adicional as text: the adicionales column of the tables that have one.</summary>
    Public Property adicionales As String
        Get
            Return Adicional.ToString
        End Get
        Set(value As String)
            Adicional = New adicional(value)
        End Set
    End Property

    Public Sub setAdicional(clave As String, valor As Object)
        Adicional.setAdicional(clave, valor)
    End Sub

    Public Function getAdicional(clave As String) As String
        Return Adicional.getAdicional(clave)
    End Function

    Public Function getAdicionales(clave As String) As List(Of String)
        Return Adicional.getAdicionales(clave)
    End Function
#End Region

#Region "Lectura"
    ''' <summary>Loads the row with this id into Me. Returns False when there is none.</summary>
    Protected Function Llenar(idFila As Integer, conn As MySqlConnection) As Boolean
        Using cmd As New MySqlCommand("SELECT * FROM `" & Tabla & "` WHERE id = @id", conn)
            cmd.Parameters.AddWithValue("@id", idFila)
            Using rd = cmd.ExecuteReader()
                If Not rd.Read() Then Return False
                Cargar(Me, rd)
            End Using
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Rows of T's table that meet the condition (empty: all), with @p0, @p1 ... bound to the
    ''' values in order.
    ''' </summary>
    Protected Shared Function Listar(Of T As {EntidadBase, New})(conn As MySqlConnection, condicion As String, ParamArray valores() As Object) As List(Of T)
        Dim lst As New List(Of T)
        Dim sql = "SELECT * FROM `" & GetType(T).Name & "`" & If(String.IsNullOrEmpty(condicion), "", " WHERE " & condicion) & " ORDER BY id"
        Using cmd As New MySqlCommand(sql, conn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Valor(valores(i)))
            Next
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim e As New T
                    Cargar(e, rd)
                    lst.Add(e)
                End While
            End Using
        End Using
        Return lst
    End Function

    Private Shared Sub Cargar(e As EntidadBase, rd As MySqlDataReader)
        Dim tipo = e.GetType
        For i = 0 To rd.FieldCount - 1
            Dim p = tipo.GetProperty(rd.GetName(i), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If p IsNot Nothing AndAlso p.CanWrite AndAlso EsColumna(p) Then p.SetValue(e, Convertir(rd.GetValue(i), p.PropertyType))
        Next
        e.EstadoFila = " "c
    End Sub

    Private Shared Function EsColumna(p As PropertyInfo) As Boolean
        Dim t = p.PropertyType
        Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Date) OrElse t Is GetType(Decimal) OrElse t Is GetType(Byte())
    End Function

    Private Shared Function Convertir(v As Object, tipo As Type) As Object
        If v Is DBNull.Value OrElse v Is Nothing Then
            If tipo Is GetType(String) Then Return ""
            Return If(tipo.IsValueType, Activator.CreateInstance(tipo), Nothing)
        End If
        If tipo.IsEnum Then Return [Enum].ToObject(tipo, Convert.ToInt32(v))
        If tipo Is GetType(Byte()) Then Return v
        If tipo Is GetType(Boolean) Then Return Convert.ToInt64(v) <> 0
        Return Convert.ChangeType(v, tipo)
    End Function

    ''' <summary>The value as it goes into a parameter: an empty date as NULL.</summary>
    Private Shared Function Valor(v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is [Enum] Then Return Convert.ToInt32(v)
        If TypeOf v Is Date AndAlso CDate(v) = Date.MinValue Then Return DBNull.Value
        If TypeOf v Is Char Then Return v.ToString.Trim
        Return v
    End Function
#End Region

#Region "Escritura"
    Private Function Columnas(conn As MySqlConnection) As List(Of PropertyInfo)
        Dim clave = conn.Database & "." & Tabla
        SyncLock columnasTabla
            If Not columnasTabla.ContainsKey(clave) Then
                Dim nombres As New List(Of String)
                Using cmd As New MySqlCommand("SELECT COLUMN_NAME FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @tabla", conn)
                    cmd.Parameters.AddWithValue("@tabla", Tabla)
                    Using rd = cmd.ExecuteReader()
                        While rd.Read()
                            nombres.Add(rd.GetString(0))
                        End While
                    End Using
                End Using
                columnasTabla(clave) = Me.GetType.GetProperties.Where(Function(p) p.CanWrite AndAlso EsColumna(p) AndAlso
                                                                          Not p.Name.Equals("id", StringComparison.OrdinalIgnoreCase) AndAlso
                                                                          nombres.Contains(p.Name, StringComparer.OrdinalIgnoreCase)).ToList
            End If
            Return columnasTabla(clave)
        End SyncLock
    End Function

    Private Function Comando(sql As String, conn As MySqlConnection, trn As MySqlTransaction, cols As List(Of PropertyInfo)) As MySqlCommand
        Dim cmd As New MySqlCommand(sql, conn)
        ' A transaction already committed or rolled back no longer has a connection.
        If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then cmd.Transaction = trn
        For Each p In cols
            Dim v = p.GetValue(Me)
            cmd.Parameters.AddWithValue("@" & p.Name, If(v Is Nothing AndAlso p.PropertyType Is GetType(String), "", Valor(v)))
        Next
        cmd.Parameters.AddWithValue("@id", id)
        Return cmd
    End Function

    ''' <summary>Inserts the row, sets id to the new one and returns it.</summary>
    Public Overridable Function Insert(conn As MySqlConnection, trn As MySqlTransaction) As Integer
        Dim cols = Columnas(conn)
        Dim sql = "INSERT INTO `" & Tabla & "` (" & String.Join(", ", cols.Select(Function(p) "`" & p.Name & "`")) & ") VALUES (" & String.Join(", ", cols.Select(Function(p) "@" & p.Name)) & ")"
        Using cmd = Comando(sql, conn, trn, cols)
            cmd.ExecuteNonQuery()
            id = CInt(cmd.LastInsertedId)
        End Using
        Return id
    End Function

    Public Overridable Sub Update(conn As MySqlConnection, trn As MySqlTransaction)
        Dim cols = Columnas(conn)
        Dim sql = "UPDATE `" & Tabla & "` SET " & String.Join(", ", cols.Select(Function(p) "`" & p.Name & "` = @" & p.Name)) & " WHERE id = @id"
        Using cmd = Comando(sql, conn, trn, cols)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Overridable Sub Delete(conn As MySqlConnection, trn As MySqlTransaction)
        Using cmd = Comando("DELETE FROM `" & Tabla & "` WHERE id = @id", conn, trn, New List(Of PropertyInfo))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Inserts when id is 0, otherwise updates.</summary>
    Public Sub InsertUpdate(conn As MySqlConnection, trn As MySqlTransaction)
        If id = 0 Then
            Insert(conn, trn)
        Else
            Update(conn, trn)
        End If
    End Sub
#End Region

#Region "Relaciones"
    ''' <summary>
    ''' The related row of id idRelacionado, loaded on first use and again when the key changes;
    ''' never Nothing (an empty T for key 0).
    ''' </summary>
    Protected Shared Function Relacion(Of T As {EntidadBase, New})(ByRef campo As T, idRelacionado As Integer) As T
        If campo Is Nothing OrElse campo.id <> idRelacionado Then
            campo = New T
            If idRelacionado > 0 Then campo.Llenar(idRelacionado, Conexion)
        End If
        Return campo
    End Function
#End Region

End Class
