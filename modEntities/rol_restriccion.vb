''' <summary>A restriction of a role: its lines name the sections and categories the role may not reach.</summary>
Public Class rol_restriccion : Inherits EntidadBase

    Public Property rol_id As Integer
    Public Property nombre As String
    Public Property observaciones As String

    Public Shared Function FillList(conn As MySqlConnection) As List(Of rol_restriccion)
        Return Listar(Of rol_restriccion)(conn, "")
    End Function

    Private _lstRolRestriccionLinea As List(Of rol_restriccion_linea)
    Public Property lstRolRestriccionLinea As List(Of rol_restriccion_linea)
        Get
            If _lstRolRestriccionLinea Is Nothing Then _lstRolRestriccionLinea = Listar(Of rol_restriccion_linea)(Conexion, "rol_restriccion_id = @p0", id)
            Return _lstRolRestriccionLinea
        End Get
        Set(value As List(Of rol_restriccion_linea))
            _lstRolRestriccionLinea = value
        End Set
    End Property

    ''' <summary>Deletes the stored lines of this restriction; lstRolRestriccionLinea is kept.</summary>
    Public Sub DeleteLineas(conn As MySqlConnection, trn As MySqlTransaction)
        For Each l In Listar(Of rol_restriccion_linea)(conn, "rol_restriccion_id = @p0", id)
            l.Delete(conn, trn)
        Next
    End Sub

    ''' <summary>
    ''' True when a restriction of one of the user's roles (Nothing: the session user) has a line
    ''' on the section of that form and name.
    ''' </summary>
    Public Shared Function SeccionRestringida(formulario_id As Integer, nombreSeccion As String, usuario As usuario) As Boolean
        If usuario Is Nothing Then usuario = ClsVariablesSesion.Instancia.Usuario
        Dim secciones = ClsEnumerados.Instancia.lst_RolRestriccionSeccion.Where(Function(s) s.formulario_id = formulario_id AndAlso s.nombre.Equals(nombreSeccion, StringComparison.OrdinalIgnoreCase)).Select(Function(s) s.id).ToList
        Dim roles = usuario.lst_UsuarioRol.Select(Function(ur) ur.rol_id).ToList
        Return ClsEnumerados.Instancia.lst_RolRestriccion.Exists(Function(r) roles.Contains(r.rol_id) AndAlso r.lstRolRestriccionLinea.Exists(Function(l) secciones.Contains(l.rol_restriccion_seccion_id)))
    End Function

    Private _Rol As rol
    Public ReadOnly Property v_Rol As String
        Get
            Return Relacion(_Rol, rol_id).nombre
        End Get
    End Property

    ''' <summary>The lines in one text, e.g. "Eliminar parámetros; Prov.: Alimentos; Cli.: Mayoristas".</summary>
    Public ReadOnly Property v_Restriccion As String
        Get
            Return String.Join("; ", lstRolRestriccionLinea.Select(Function(l) l.v_Linea))
        End Get
    End Property

End Class
