' Keeps application-wide settings in one shared instance reached through getSettings: the open
' forms, the names of permitted forms and the current parametro row. SaveParametro writes that row
' according to its state and then clears the cached parameter list.
Option Compare Text

Imports modEntities
Imports modFunciones
Imports modEstilos
Imports Telerik.WinControls.UI
Imports MySql.Data.MySqlClient
Imports System.Transactions

Public Class ClsSettings : Inherits ClsMain

  Private Shared _getSettings As ClsSettings
  ''' <summary>
  ''' The instance is created on first access, and every later call returns that same instance.
  ''' </summary>
  Public Shared ReadOnly Property getSettings() As ClsSettings
    Get
      If _getSettings Is Nothing Then
        _getSettings = New ClsSettings
      End If
      Return _getSettings
    End Get
  End Property

  Private _UserId As Integer

  Private _UserName As String

  Private _OpenForms As FormCollection
  Public Property OpenForms() As FormCollection
    Get
      Return _OpenForms
    End Get
    Set(ByVal value As FormCollection)
      _OpenForms = value
    End Set
  End Property


  Private _Forms_Permitidos As List(Of String)
  Public Property Forms_Permitidos() As List(Of String)
    Get
      If _Forms_Permitidos Is Nothing Then _Forms_Permitidos = New List(Of String)
      Return _Forms_Permitidos
    End Get
    Set(ByVal value As List(Of String))
      _Forms_Permitidos = value
    End Set
  End Property

  Private _Parametro As parametro
  Public Property Parametro() As parametro
    Get
      If _Parametro Is Nothing Then _Parametro = New parametro
      Return _Parametro
    End Get
    Set(ByVal value As parametro)
      _Parametro = value
    End Set
  End Property

  ''' <summary>
  ''' It writes through the inherited transaction and leaves the commit to the caller; a state other
  ''' than N, U or D writes nothing, but the cached ClsEnumerados.Instancia.lst_Parametros is still
  ''' cleared.
  ''' </summary>
  Sub SaveParametro()
    If Parametro.EstadoFila = "N" Then
      Parametro.Insert(getConn, gettrn)
    ElseIf Parametro.EstadoFila = "U" Then
      Parametro.Update(getConn, gettrn)
    ElseIf Parametro.EstadoFila = "D" Then
      Parametro.Delete(getConn, gettrn)
    End If

    ClsEnumerados.Instancia.lst_Parametros = Nothing
  End Sub

End Class
