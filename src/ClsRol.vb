' Manages the single role being edited: inserting a new one, saving changes along with an audit
' entry, and deleting it along with an audit entry. Each write opens a transaction through
' IniciarTrn and commits on success. On any exception it rolls back and shows the database message
' plus the exception text instead of throwing.
Imports MySql.Data.MySqlClient
Imports modEntities

Public Class ClsRol : Inherits ClsMain

  Private _Rol As rol
  Public Property Rol() As rol
    Get
      If _Rol Is Nothing Then _Rol = New rol
      Return _Rol
    End Get
    Set(ByVal value As rol)
      _Rol = value
    End Set
  End Property

  Property lstRoles As List(Of rol)

  Private Property MENSAJE_ERROR_BD As String = "Ha ocurrido un inconveniente en la Base de datos. Comuníquese con el proveedor del servicio. "

  Public Sub New()

  End Sub

  <Obsolete("Debería usarse de enumerados, al menos el lugar donde se usaba este metodo lo quité, si se necesita, rehabilitarlo.")>
  Public Sub CargarRoles()
    Try
      lstRoles = rol.FillList(getConn)
    Catch ex As Exception
      MessageBox.Show(MENSAJE_ERROR_BD + vbNewLine + ex.Message)
    End Try
  End Sub

  Public Sub GuardarNuevoRol()
    ' Only a role not yet stored, with id 0, is inserted; any other id returns without touching
    ' the database.
    If Rol Is Nothing OrElse Rol.id <> 0 Then Exit Sub

    Rol.EstadoFila = "N"c

    IniciarTrn()

    Try
      Rol.Insert(getConn, gettrn)
      gettrn.Commit()
    Catch ex As Exception
      gettrn.Rollback()
      MessageBox.Show(MENSAJE_ERROR_BD + vbNewLine + ex.Message)
    End Try
  End Sub

  Public Sub PersistirRol()
    IniciarTrn()

    Try
      ' The stored copy is compared with the edited role; only when ClsDiffObject finds
      ' differences is an entry written, holding the differences inline and the role id. It shares
      ' the save's transaction, so both commit or roll back together.
      Dim _cont As New rol
      _cont.FillByrol(Rol.id, getConn)
      If _cont IsNot Nothing Then
        Dim cdos As New ClsDiffObject(_cont, Rol)
        If cdos.lstDiferencias.Count > 0 Then
          Dim l As New log("MODIFICACION ROL", "rol", cdos.vDiferenciasEnLinea)
          l.setAdicional("id", Rol.id)
          l.Insert(getConn, gettrn)
        End If
      End If

      Rol.InsertUpdate(getConn, gettrn)

      gettrn.Commit()
    Catch ex As Exception
      gettrn.Rollback()
      MessageBox.Show(MENSAJE_ERROR_BD + vbNewLine + ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Returns True only after the commit; a role with id 0 or less returns False before any
  ''' transaction is opened. The audit entry is inserted before the delete, while the role's name is
  ''' still at hand.
  ''' </summary>
  Public Function EliminarRol() As Boolean
    Dim res As Boolean = False

    If Rol Is Nothing Then Exit Function
    If Rol.id <= 0 Then Exit Function

    IniciarTrn()

    Try
      Dim l As New log("ELIMINACION ROL", "rol", "Rol eliminado: " & Rol.nombre)
      l.setAdicional("id", Rol.id)
      l.Insert(getConn, gettrn)

      Rol.Delete(getConn, gettrn)
      gettrn.Commit()

      res = True
    Catch ex As Exception
      gettrn.Rollback()
      MessageBox.Show(MENSAJE_ERROR_BD + vbNewLine + ex.Message)
    End Try

    Return res
  End Function

End Class
