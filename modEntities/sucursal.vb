''' <summary>
''' A branch of a company, loaded by id or as a full list, whose company is reached through Relacion
''' on empresa_id and combined with the branch name into a display label.
''' </summary>
Public Class sucursal : Inherits EntidadBase

    Public Property empresa_id As Integer
    Public Property nombre As String
    Public Property pic_icon As Byte()

    Public Sub FillBysucursal(idSucursal As Integer, conn As MySqlConnection)
        Llenar(idSucursal, conn)
    End Sub

    Public Shared Function FillList(conn As MySqlConnection) As List(Of sucursal)
        Return Listar(Of sucursal)(conn, "")
    End Function

    Private _Empresa As empresa
    Public Property Empresa As empresa
        Get
            Return Relacion(_Empresa, empresa_id)
        End Get
        Set(value As empresa)
            _Empresa = value
        End Set
    End Property

    ''' <summary>"Empresa - Sucursal", or only the name for a branch of no company.</summary>
    Public ReadOnly Property v_EmpresaSucursal As String
        Get
            ' With razonsocial "X" and nombre "Centro" this gives "X - Centro". When empresa_id is
            ' 0 the Empresa getter is never read, so a branch with no company needs no lookup.
            Return If(empresa_id > 0, Empresa.razonsocial & " - " & nombre, nombre)
        End Get
    End Property

End Class
