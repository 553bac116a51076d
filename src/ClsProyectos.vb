' Holds the project list and reloads all of it from the database through proyecto.FillList on the
' inherited connection; before the first load the lazy getter returns an empty list.
Imports modEntities
Imports MySql.Data.MySqlClient
Imports Redmine.Net.Api.Types

Public Class ClsProyectos : Inherits ClsMain

  Private _lstProyectos As List(Of proyecto)
  Public Property lstProyectos() As List(Of proyecto)
    Get
      If _lstProyectos Is Nothing Then _lstProyectos = New List(Of proyecto)
      Return _lstProyectos
    End Get
    Set(ByVal value As List(Of proyecto))
      _lstProyectos = value
    End Set
  End Property

  Public Sub New()
  End Sub

  Public Sub CargarProyectos()
    lstProyectos = proyecto.FillList(getConn)
  End Sub

End Class
