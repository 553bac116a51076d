' Lets a user browse, add, edit, delete and reorder form groups shown as a tree, backed by a
' ClsFormularioGrupo object that holds the current group and the database transaction. Selecting a
' node makes that group the current record and fills the editor. The add and modify buttons switch
' to edit mode, and Guardar or Borrar writes inside a transaction. Every successful write or
' reorder rebuilds the tree from the data. Habilitar toggles between browse mode (tree active) and
' edit mode (group box and save controls active), so the user works in one mode at a time.
Imports modEntities
Imports modFunciones
Imports modEstilos
Public Class FrmFormularioGrupo

    ''' <summary>
    ''' Set only when the picture box holds a user-chosen or loaded icon rather than the placeholder
    ''' resource. Saving stores bytes only when this is True, otherwise icono is saved as Nothing.
    ''' </summary>
    Private tieneImagen As Boolean = False ' bandera
    ''' <summary>
    ''' Shared by every handler. Its formularioGrupo is the record being viewed or edited, and it
    ''' owns the transaction that save and delete commit or roll back.
    ''' </summary>
    Dim Cls As New ClsFormularioGrupo

    Sub New()
        InitializeComponent()

    End Sub
    Sub New(ClsVarSes As ClsVariablesSesion)
        InitializeComponent()
        ' Stores the session in the shared instance so that the Load handler can style the form
        ' from it.
        ClsVariablesSesion.Instancia = ClsVarSes
    End Sub

    Private Sub FrmFormularioGrupo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        crearArbol()
        ' Opens in browse mode, with only the tree and the add and modify buttons usable.
        Habilitar(False)
    End Sub

    Private Sub crearArbol()

        trvGrupo.Nodes.Clear()
        Cls.ArmarArbolFormularioGrupo(trvGrupo)

    End Sub

    Private Sub CargarFormularioGrupo()

        With Cls.formularioGrupo
            ' An id above zero marks a stored group, so its fields are shown. Otherwise the editor
            ' is blanked but keeps the entity's orden, and the forms link is disabled because
            ' there is no saved group to attach forms to.
            If .id > 0 Then
                txtDescripcion.Text = .descripcion
                txtNombre.Text = .nombre
                txtObservacion.Text = .observacion
                txtToolTip.Text = .tooltip
                nudOrden.Value = .orden
                If .icono Is Nothing Then
                    tieneImagen = False
                    pbxIcono.Image = My.Resources.add
                Else
                    tieneImagen = True
                    pbxIcono.Image = FuncUtiles.GetImageFromBytes(.icono)
                End If

                ' Only selects a parent if cbxPadres already has a data source bound with id as
                ' its value member.
                cbxPadres.SelectedValue = .formulario_grupo_id
                lklFormularios.Enabled = True
            Else
                txtDescripcion.Text = ""
                txtNombre.Text = ""
                txtObservacion.Text = ""
                txtToolTip.Text = ""
                nudOrden.Value = .orden
                tieneImagen = False
                pbxIcono.Image = My.Resources.add
                lklFormularios.Enabled = False
            End If
        End With
    End Sub

    Private Sub Habilitar(valor As Boolean)

        gbxFormularioGrupo.Enabled = valor
        btnGuardar.Enabled = valor
        btnBorrar.Enabled = valor
        btnCancelar.Enabled = valor

        btnAgregar.Enabled = Not valor
        btnModificar.Enabled = Not valor
        trvGrupo.Enabled = Not valor
        btnBorrar.Enabled = Not valor

    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click

        Cls.formularioGrupo = Nothing
        Cls.formularioGrupo.EstadoFila = "N"c
        CargarFormularioGrupo()
        Habilitar(True)
        With cbxPadres
            .ValueMember = "id"
            .DisplayMember = "nombre"
            .DataSource = Cls.getListaFormularioGrupo
        End With
        ' CargarFormularioGrupo ran before the parent list was bound here, so the parent selection
        ' is applied again after binding.
        cbxPadres.SelectedValue = Cls.formularioGrupo.formulario_grupo_id
    End Sub

    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click

        Cls.formularioGrupo.EstadoFila = "U"c
        Habilitar(True)
        With cbxPadres
            .ValueMember = "id"
            .DisplayMember = "nombre"
            .DataSource = Cls.getListaFormularioGrupoModificar
        End With
        cbxPadres.SelectedValue = Cls.formularioGrupo.formulario_grupo_id
    End Sub

    Private Sub trvGrupo_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvGrupo.AfterSelect

        ' The node's Tag carries the group entity, which becomes the current record used by
        ' modify, delete, reorder and the forms link.
        Cls.formularioGrupo = e.Node.Tag
        With cbxPadres
            .ValueMember = "id"
            .DisplayMember = "nombre"
            .DataSource = Cls.getListaFormularioGrupo
        End With
        CargarFormularioGrupo()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        Dim resp As MsgBoxResult = MessageBox.Show("Esta seguro que desea eliminar el item?", "Eliminar Item", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If resp = MsgBoxResult.Yes Then
            Cls.formularioGrupo.EstadoFila = "D"c
            ' The transaction must be started before persisting, because the commit and the
            ' rollback both go through gettrn.
            Cls.IniciarTrn()
            Try
                Cls.PersistirFormularioGrupo()
                Cls.gettrn.Commit()
                MessageBox.Show("Baja Exitosa" & vbNewLine & "Los datos fueron eliminados", "Baja exitosa", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Habilitar(False)
                crearArbol()
            Catch ex As Exception
                Cls.gettrn.Rollback()
                MessageBox.Show(ex.Message)
            End Try
        Else
            Exit Sub
        End If
    End Sub

    Private Sub pbxIcono_Click(sender As Object, e As EventArgs) Handles pbxIcono.Click

        Dim img As Image = FuncUtiles.NewImage()
        If img Is Nothing Then
            Exit Sub
        Else
            pbxIcono.Image = img
            tieneImagen = True
        End If

    End Sub

    Private Sub lklFormularios_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lklFormularios.LinkClicked
        Dim frmFrm As New FrmFormulario(Cls.formularioGrupo)
        frmFrm.ShowDialog()
    End Sub

    Private Sub btnQuitarIcono_Click(sender As Object, e As EventArgs) Handles btnQuitarIcono.Click
        pbxIcono.Image = Nothing
        pbxIcono.Image = My.Resources.add
        tieneImagen = False
    End Sub

    Private Sub btnSubir_Click(sender As Object, e As EventArgs) Handles btnSubirG.Click
        Cls.SubirGrupo()
        ' The tree is rebuilt so the moved group appears in its new position.
        crearArbol()
    End Sub

    Private Sub btnBajar_Click(sender As Object, e As EventArgs) Handles btnBajarG.Click
        Cls.BajarGrupo()
        crearArbol()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Nothing is copied or saved if any child control fails validation.
        If ValidateChildren() = True Then
            With Cls.formularioGrupo
                .descripcion = txtDescripcion.Text
                .nombre = txtNombre.Text
                .observacion = txtObservacion.Text
                .tooltip = txtToolTip.Text
                .orden = CInt(nudOrden.Value)
                If tieneImagen = True Then
                    .icono = FuncUtiles.Image2Bytes(pbxIcono.Image)
                Else
                    .icono = Nothing
                End If
                ' With no parent selected, SelectedValue is Nothing and CInt gives 0.
                .formulario_grupo_id = CInt(cbxPadres.SelectedValue)
            End With
            Cls.IniciarTrn()
            Try
                Cls.PersistirFormularioGrupo()
                Cls.gettrn.Commit()
                MessageBox.Show("¡Alta exitosa!" & vbNewLine & "Los datos fueron dados de alta con exito", "¡Alta Exitosa!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Habilitar(False)
                crearArbol()
            Catch ex As Exception
                Cls.gettrn.Rollback()
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Habilitar(False)
    End Sub
End Class
