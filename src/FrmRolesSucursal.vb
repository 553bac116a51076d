Imports modEntities
Imports modEstilos

''' <summary>
''' The roles and branches that holders of a role may administer, kept in the role's adicionales
''' "administrarRoles" and "administrarSucursales" (read by FrmCambiarRolSucursal).
''' </summary>
Public Class FrmRolesSucursal

    Dim Cls As New ClsPermisos

    Public Sub New(rol As rol)
        InitializeComponent()
        Cls.Rol = rol
    End Sub

    Private Sub FrmRolesSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        Text = "Asignar roles y sucursales - " & Cls.Rol.nombre

        ' The stored values are compared as text, since each role's id goes through ToString
        ' before Contains, so a role starts checked only if its id appears among them; the same
        ' holds for the branches below.
        Dim roles = Cls.Rol.getAdicionales("administrarRoles")
        clbRoles.DisplayMember = "nombre"
        For Each r In ClsEnumerados.Instancia.RolesTodos.OrderBy(Function(x) x.nombre)
            clbRoles.Items.Add(r, roles.Contains(r.id.ToString))
        Next

        Dim sucursales = Cls.Rol.getAdicionales("administrarSucursales")
        clbSucursales.DisplayMember = "v_EmpresaSucursal"
        For Each s In ClsEnumerados.Instancia.lst_Sucursal.OrderBy(Function(x) x.v_EmpresaSucursal)
            clbSucursales.Items.Add(s, sucursales.Contains(s.id.ToString))
        Next
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Only the ids of the items checked now are passed, read off the CheckedItems of each
        ' list, so with nothing checked an empty array is passed.
        Cls.Rol.setAdicional("administrarRoles", clbRoles.CheckedItems.Cast(Of rol).Select(Function(r) r.id).ToArray)
        Cls.Rol.setAdicional("administrarSucursales", clbSucursales.CheckedItems.Cast(Of sucursal).Select(Function(s) s.id).ToArray)
        ' The Update runs inside the transaction opened here. On any exception it is rolled back,
        ' the message is shown and the form stays open, because DialogResult is set only after a
        ' commit.
        Cls.IniciarTrn()
        Try
            Cls.Rol.Update(Cls.getConn, Cls.gettrn)
            Cls.gettrn.Commit()
        Catch ex As Exception
            Cls.gettrn.Rollback()
            MessageBox.Show("Ha ocurrido un error." & vbCrLf & vbCrLf & ex.Message)
            Exit Sub
        End Try
        ' The session user's roles are read again, so FrmCambiarRolSucursal sees the change.
        ClsVariablesSesion.Instancia.Usuario.lst_UsuarioRol = Nothing
        ' Setting DialogResult closes the modal form and tells the caller that the save went
        ' through.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
