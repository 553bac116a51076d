' Saves role restrictions and the named sections they apply to, and answers whether a section of a
' form is restricted. Both save methods use the inherited connection and transaction and choose
' insert, update or delete from EstadoFila. Any other state falls back to InsertUpdate. Each then
' clears its cached list on ClsEnumerados.Instancia. Option Compare Text makes the EstadoFila
' comparisons case-insensitive.
Option Compare Text

Imports modEntities
Imports MySql.Data.MySqlClient

Public Class ClsRestriccion : Inherits ClsMain

  Private _proveedor_categoria As proveedor_categoria

  Public Property ProveedorCategoria() As proveedor_categoria
    Get
      If _proveedor_categoria Is Nothing Then _proveedor_categoria = New proveedor_categoria
      Return _proveedor_categoria
    End Get
    Set(ByVal value As proveedor_categoria)
      _proveedor_categoria = value
    End Set
  End Property

  Private _cliente_categoria As cliente_categoria

  Public Property ClienteCategoria() As cliente_categoria
    Get
      If _cliente_categoria Is Nothing Then _cliente_categoria = New cliente_categoria
      Return _cliente_categoria
    End Get
    Set(ByVal value As cliente_categoria)
      _cliente_categoria = value
    End Set
  End Property

  Private _rol_restriccion As rol_restriccion

  Public Property RolRestriccion() As rol_restriccion
    Get
      If _rol_restriccion Is Nothing Then _rol_restriccion = New rol_restriccion
      Return _rol_restriccion
    End Get
    Set(ByVal value As rol_restriccion)
      _rol_restriccion = value
    End Set
  End Property

  Private _rol_Restriccion_Seccion As rol_restriccion_seccion

  Public Property RolRestriccionSeccion() As rol_restriccion_seccion
    Get
      If _rol_Restriccion_Seccion Is Nothing Then _rol_Restriccion_Seccion = New rol_restriccion_seccion
      Return _rol_Restriccion_Seccion
    End Get
    Set(ByVal value As rol_restriccion_seccion)
      _rol_Restriccion_Seccion = value
    End Set
  End Property

  ''' <summary>
  ''' Lines are replaced rather than compared: all stored lines are deleted first, then the header
  ''' is saved, and then every line in lstRolRestriccionLinea is inserted again.
  ''' </summary>
  Sub PreservarRolRestriccion()
    RolRestriccion.DeleteLineas(getConn, gettrn)

    If RolRestriccion.EstadoFila = "N" Then
      RolRestriccion.Insert(getConn, gettrn)
    ElseIf RolRestriccion.EstadoFila = "U" Then
      RolRestriccion.Update(getConn, gettrn)
    ElseIf RolRestriccion.EstadoFila = "D" Then
      RolRestriccion.Delete(getConn, gettrn)
    Else
      RolRestriccion.InsertUpdate(getConn, gettrn)
    End If

    ' This runs after the header save, so each line copies the header id as it stands at that
    ' point; a deleted header gets no lines inserted back.
    If RolRestriccion.EstadoFila <> "D" Then
      For Each l As rol_restriccion_linea In RolRestriccion.lstRolRestriccionLinea
        l.rol_restriccion_id = RolRestriccion.id
        l.Insert(getConn, gettrn)
      Next
    End If

    ClsEnumerados.Instancia.lst_RolRestriccion = Nothing
  End Sub

  Sub PreservarRolRestriccionSeccion()
    If RolRestriccionSeccion.EstadoFila = "N" Then
      RolRestriccionSeccion.Insert(getConn, gettrn)
    ElseIf RolRestriccionSeccion.EstadoFila = "U" Then
      RolRestriccionSeccion.Update(getConn, gettrn)
    ElseIf RolRestriccionSeccion.EstadoFila = "D" Then
      RolRestriccionSeccion.Delete(getConn, gettrn)
    Else
      RolRestriccionSeccion.InsertUpdate(getConn, gettrn)
    End If

    ClsEnumerados.Instancia.lst_RolRestriccionSeccion = Nothing
  End Sub

  ''' <summary>
  ''' Builds a choice list that starts with a placeholder section named (Ninguna) with default field
  ''' values, followed by the cached sections sorted by name; for example, cached [Ventas, Compras]
  ''' gives [(Ninguna), Compras, Ventas].
  ''' </summary>
  Public Function getSecciones() As List(Of rol_restriccion_seccion)
    Dim lst As New List(Of rol_restriccion_seccion)

    Dim ninguno As New rol_restriccion_seccion
    ninguno.nombre = "(Ninguna)"

    lst.Add(ninguno)

    lst.AddRange(ClsEnumerados.Instancia.lst_RolRestriccionSeccion.OrderBy(Function(x) x.nombre).ToList)

    Return lst
  End Function

  Sub New()

  End Sub

  ''' <summary>
  ''' The form name is matched with surrounding spaces trimmed and case ignored, so " frmClientes "
  ''' matches "FRMCLIENTES". The trimmed section name is then passed to
  ''' rol_restriccion.SeccionRestringida, and a form missing from Formularios counts as
  ''' unrestricted.
  ''' </summary>
  Public Shared Function SeccionRestringida(ByVal nombreForm As String, nombreSeccion As String) As Boolean


    Dim formulario As formulario = ClsEnumerados.Instancia.Formularios.Find(Function(x) x.nombre_form.Trim.ToUpper = nombreForm.Trim.ToUpper)

    If formulario IsNot Nothing Then

      Return rol_restriccion.SeccionRestringida(formulario.id, nombreSeccion.Trim, Nothing)

    End If

    Return False

  End Function

End Class
