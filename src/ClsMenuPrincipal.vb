' Builds the main window's permission-filtered menu and status bar, records the user's login
' session, and polls ClickOnce for updates in the background. One shared instance is created
' lazily through Instancia, which also starts a background thread that waits one interval and then
' starts a timer calling VerificarActualizacion repeatedly. MenuPrincipal turns the allowed forms
' and the shared group list into a tree of menu items through the recursive CrearItemsGrupo, and
' AplicarEstilos then styles the top row. BarraDeEstado fills a status strip from the shared
' session variables, inserts a session record and hooks the owning form's close to stamp its end
' time.
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports Redmine.Net.Api.Types
Imports Telerik.WinControls.Styles
Imports Telerik.WinControls.UI
Imports modEntities
Imports modFunciones

Public Class ClsMenuPrincipal : Inherits ClsMain

    ''' <summary>
    ''' Shared backing field for Instancia; it stays Nothing until Instancia is first read.
    ''' </summary>
    Private Shared _instancia As ClsMenuPrincipal
    ''' <summary>
    ''' The parameter is read in minutes and turned into milliseconds, so a value of 10 gives
    ''' 600000. It is evaluated once per instance, and VerificarActualizacion overwrites it when the
    ''' user postpones an update.
    ''' </summary>
    Dim iTIME_INTERVAL As Integer = 60000 * parametro.GetValor("BUSCAR ACTUALIZACIONES CADA", 10, "Busca las actualizaciones del sistema cada")
    ''' <summary>
    ''' Disposed while the update dialog or message is open and recreated afterwards, so each
    ''' recreation restarts the schedule from that moment.
    ''' </summary>
    Dim oTimer As Threading.Timer
    ' Under Mono, System.Deployment has no ClickOnce types, so VerificarActualizacion fails to load
    ' (TypeLoadException) before its own Try runs; uncaught on the timer thread it ends the program.
    Dim tDelegate As New TimerCallback(Sub(estado)
                                           Try
                                               VerificarActualizacion()
                                           Catch ex As TypeLoadException
                                           End Try
                                       End Sub)
    Private Trd As Thread

    ''' <summary>
    ''' Creates an empty usuario_sesion on read when none is held, so assigning Nothing and reading
    ''' again yields a fresh record; BarraDeEstado relies on this.
    ''' </summary>
    Public Property Sesion As usuario_sesion
        Get
            If _Sesion Is Nothing Then
                _Sesion = New usuario_sesion
            End If
            Return _Sesion
        End Get
        Set(ByVal value As usuario_sesion)
            _Sesion = value
        End Set
    End Property
    Private _Sesion As usuario_sesion

    ''' <summary>
    ''' Runs on the thread started by Instancia. The sleep delays the first check by one interval;
    ''' the timer's due time of 0 then fires the first callback as soon as the sleep ends, and the
    ''' period repeats it every interval.
    ''' </summary>
    Private Sub ThreadTask()
        Thread.Sleep(iTIME_INTERVAL)
        oTimer = New Threading.Timer(tDelegate, Me, 0, iTIME_INTERVAL)
    End Sub

    ''' <summary>
    ''' Builds the single instance with the parameterless constructor, so
    ''' ClsVariablesSesion.Instancia is left unchanged, and starts the update-check thread only on
    ''' that first creation. Assigning through the setter starts no thread.
    ''' </summary>
    Public Shared Property Instancia As ClsMenuPrincipal
        Get
            ' Si no se ha creado ninguna clse la creo
            If _instancia Is Nothing Then
                _instancia = New ClsMenuPrincipal
                _instancia.Trd = New Thread(AddressOf _instancia.ThreadTask)
                ' A background thread does not keep the process alive at exit.
                _instancia.Trd.IsBackground = True
                _instancia.Trd.Start()
            End If
            Return _instancia
        End Get
        Set(ByVal Value As ClsMenuPrincipal)
            _instancia = Value
        End Set
    End Property

    ''' <summary>
    ''' Called from the timer thread. A failure outside the inner Try blocks, including
    ''' CurrentDeployment throwing when the program was not installed through ClickOnce, is
    ''' swallowed by the outer Catch.
    ''' </summary>
    Public Sub VerificarActualizacion()
        Try
            Dim ad As System.Deployment.Application.UpdateCheckInfo = Nothing
            Dim ApplicationDeployment As System.Deployment.Application.ApplicationDeployment = System.Deployment.Application.ApplicationDeployment.CurrentDeployment

            Try
                ad = ApplicationDeployment.CheckForDetailedUpdate()
            Catch ex As Exception
                ' No se puede verificar la actualización. Cancele la actualización.
                Return
            End Try

            If ad.UpdateAvailable Then
                Dim bDoUpdate As Boolean = True
                ' An optional update lets the user choose. The dialog returns a minute count in
                ' Tag: 0 installs now and keeps the normal schedule, a positive number postpones
                ' by that many minutes, and -1 skips the update with no timer recreated, so checks
                ' stop.
                If Not ad.IsUpdateRequired Then
                    oTimer.Dispose()
                    Dim openPop As New FrmVersion(ClsVariablesSesion.Instancia, ad.AvailableVersion.ToString)

                    If openPop.ShowDialog = DialogResult.OK Then
                        Dim MinutosAplazar As Integer = 0
                        ' Tag is converted implicitly; a Tag left as Nothing becomes 0, which
                        ' installs the update.
                        MinutosAplazar = openPop.Tag
                        If MinutosAplazar = 0 Then
                            oTimer = New Threading.Timer(tDelegate, Me, iTIME_INTERVAL, iTIME_INTERVAL)
                        ElseIf MinutosAplazar > 0 Then
                            bDoUpdate = False
                            ' The new interval also holds for every later check: choosing 30 gives
                            ' 1800000 ms for the next tick and each one after.
                            iTIME_INTERVAL = 60000 * MinutosAplazar
                            oTimer = New Threading.Timer(tDelegate, Me, iTIME_INTERVAL, iTIME_INTERVAL)

                        ElseIf MinutosAplazar = -1 Then
                            bDoUpdate = False
                        End If
                    Else
                        ' Cancelling the dialog skips this update but keeps checking at the
                        ' current interval.
                        bDoUpdate = False
                        oTimer = New Threading.Timer(tDelegate, Me, iTIME_INTERVAL, iTIME_INTERVAL)
                    End If
                    openPop.Dispose()

                Else
                    ' A required update gives the user no choice. As above, no check fires while the
                    ' message is open.
                    oTimer.Dispose()
                    MessageBox.Show("Esta aplicación ha detectado una actualización obligatoria de su actual versión a otra: " & ad.AvailableVersion.ToString() & ". Se instalará la actualización y se reiniciará la aplicación.", "Actualización requerida", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    oTimer = New Threading.Timer(tDelegate, Me, iTIME_INTERVAL, iTIME_INTERVAL)
                End If

                ' Realizar actualización
                If bDoUpdate Then
                    Try
                        ApplicationDeployment.Update()
                        MessageBox.Show("La aplicación se ha actualizado, y ahora debe reiniciar el sistema.")
                        ' Restart follows only a successful Update. A download failure reports the
                        ' network problem and leaves the running version in place.
                        Application.Restart()
                    Catch dde As System.Deployment.Application.DeploymentDownloadException
                        MessageBox.Show("No se puede instalar la última versión de la aplicación. " & vbLf & vbLf & "Por favor, compruebe la conexión de red, o inténtelo de nuevo más tarde.")
                        Return
                    End Try
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Created on read when empty; MenuPrincipal replaces it with a new strip on each call, and
    ''' AplicarEstilos styles whichever strip it holds.
    ''' </summary>
    Public Property Menu As MenuStrip
        Get
            If _Menu Is Nothing Then
                _Menu = New MenuStrip
            End If
            Return _Menu
        End Get
        Set(ByVal value As MenuStrip)
            _Menu = value
        End Set
    End Property
    Private _Menu As MenuStrip

    ''' <summary>
    ''' Permitted forms, filled by MenuPrincipal before CrearItemsGrupo reads them.
    ''' </summary>
    Private Property lstFormulario As List(Of formulario)
        Get
            If _lstFormulario Is Nothing Then
                _lstFormulario = New List(Of formulario)
            End If
            Return _lstFormulario
        End Get
        Set(ByVal value As List(Of formulario))
            _lstFormulario = value
        End Set
    End Property
    Private _lstFormulario As List(Of formulario)


    Private Property lstFormularioGrupo As List(Of formulario_grupo)
        Get
            If _lstFormularioGrupo Is Nothing Then
                _lstFormularioGrupo = New List(Of formulario_grupo)
            End If
            Return _lstFormularioGrupo
        End Get
        Set(ByVal value As List(Of formulario_grupo))
            _lstFormularioGrupo = value
        End Set
    End Property
    Private _lstFormularioGrupo As List(Of formulario_grupo)

    ''' <summary>
    ''' When a session-variables object is passed, it replaces the shared
    ''' ClsVariablesSesion.Instancia that the menu and status bar read.
    ''' </summary>
    Public Sub New(Optional clsVarSesion As ClsVariablesSesion = Nothing)
        If clsVarSesion IsNot Nothing Then
            ClsVariablesSesion.Instancia = clsVarSesion
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the menu from scratch on each call. Top-level groups are those whose parent id is
    ''' 0, in orden order. A group left with no items is omitted, and a group whose only child
    ''' carries a form becomes a single clickable item holding that form in Tag.
    ''' </summary>
    Public Function MenuPrincipal(usuario As usuario) As MenuStrip
        Menu = New MenuStrip() With {.CanOverflow = True}
        lstFormulario = ClsPermisos.Instancia.FormsPermitidos(ClsVariablesSesion.Instancia)

        For Each grup In ClsEnumerados.Instancia.lstFormularioGrupo.Where(Function(g) g.formulario_grupo_id = 0).OrderBy(Function(g) g.orden).ToList
            Dim itGrupoPadre As New ToolStripMenuItem With {
                .Overflow = ToolStripItemOverflow.AsNeeded,
                .Name = "btG" & grup.nombre,
                .Text = grup.descripcion,
                .ToolTipText = grup.tooltip,
                .Image = Bytes2Image(grup.icono)
            }

            CrearItemsGrupo(grup, itGrupoPadre)

            If itGrupoPadre.DropDownItems.Count > 0 Then
                ' Unlike a nested group, a collapsed top-level item keeps the group's description
                ' as its text.
                If itGrupoPadre.DropDownItems.Count = 1 AndAlso TypeOf itGrupoPadre.DropDownItems(0).Tag Is formulario Then
                    itGrupoPadre.Tag = itGrupoPadre.DropDownItems(0).Tag
                    itGrupoPadre.DropDownItems.Clear()
                End If
                Menu.Items.Add(itGrupoPadre)
            End If
        Next

        AplicarEstilos()

        Return Menu
    End Function

    Public Sub IniciarTemporizadorInactividad()

    End Sub

    ''' <summary>
    ''' Fills itemPadre with this group's forms first and then its subgroups, each list sorted by
    ''' orden, recursing so nesting has no fixed depth. Form items carry their formulario in Tag;
    ''' subgroup items carry none unless they collapse.
    ''' </summary>
    Private Sub CrearItemsGrupo(grupo As formulario_grupo, itemPadre As ToolStripMenuItem)
        Dim NuevoItemMenu As ToolStripMenuItem

        ' Grouping by id shows a form that FormsPermitidos lists more than once only once, taking
        ' its first entry's group and orden.
        For Each frm In lstFormulario.GroupBy(Function(f) f.id).Where(Function(f) f.First.formulario_grupo_id = grupo.id).OrderBy(Function(f) f.First.orden).Select(Function(f) f.First).ToList
            NuevoItemMenu = New ToolStripMenuItem
            NuevoItemMenu.Overflow = ToolStripItemOverflow.AsNeeded
            NuevoItemMenu.Name = "btn" & frm.nombre_form
            NuevoItemMenu.Text = frm.detalle
            NuevoItemMenu.ToolTipText = frm.tooltip
            NuevoItemMenu.Image = Bytes2Image(frm.icono)
            itemPadre.DropDownItems.Add(NuevoItemMenu)
            NuevoItemMenu.Tag = frm
        Next

        For Each grp In ClsEnumerados.Instancia.lstFormularioGrupo.Where(Function(g) g.formulario_grupo_id = grupo.id).OrderBy(Function(g) g.orden).ToList
            NuevoItemMenu = New ToolStripMenuItem
            NuevoItemMenu.Overflow = ToolStripItemOverflow.AsNeeded
            NuevoItemMenu.Name = "btG" & grp.nombre
            NuevoItemMenu.Text = grp.descripcion
            NuevoItemMenu.ToolTipText = grp.tooltip
            NuevoItemMenu.Image = Bytes2Image(grp.icono)


            CrearItemsGrupo(grp, NuevoItemMenu)

            ' A collapsed subgroup keeps the form in its Tag, so collapsing cascades. If group A
            ' holds only group B and B holds only form F, B becomes F, then A sees one child
            ' tagged with a formulario and becomes F too, both showing F's detalle.
            If NuevoItemMenu.DropDownItems.Count > 0 Then
                If NuevoItemMenu.DropDownItems.Count = 1 AndAlso TypeOf NuevoItemMenu.DropDownItems(0).Tag Is formulario Then
                    NuevoItemMenu.Tag = NuevoItemMenu.DropDownItems(0).Tag
                    NuevoItemMenu.DropDownItems.Clear()
                    NuevoItemMenu.Text = NuevoItemMenu.Tag.detalle
                End If
                itemPadre.DropDownItems.Add(NuevoItemMenu)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Chooses a layout by how many top-level items the menu has. Fewer than 10, for example 6,
    ''' gives bold 10pt text with the icon above it; 10 or more gives regular 9pt text with the icon
    ''' beside it. All items share one Font object.
    ''' </summary>
    Private Sub AplicarEstilos()

        With Menu
            Dim FontMenu As Font
            Dim tImageRelation As TextImageRelation
            Dim displayStyle As ToolStripItemDisplayStyle = ToolStripItemDisplayStyle.ImageAndText

            If .Items.Count < 10 Then
                FontMenu = New Font("Segoe UI", 10, FontStyle.Bold)
                tImageRelation = TextImageRelation.ImageAboveText
            Else
                FontMenu = New Font("Segoe UI", 9, FontStyle.Regular)
                tImageRelation = TextImageRelation.ImageBeforeText
            End If

            Dim it As ToolStripMenuItem
            ' The loop variable is typed ToolStripMenuItem, which holds because MenuPrincipal adds
            ' only that type.
            For Each it In .Items
                it.TextImageRelation = tImageRelation
                it.Font = FontMenu
                it.DisplayStyle = displayStyle
                it.AutoSize = True
            Next
        End With

    End Sub

    Private Class dato
        Public Property id As Integer
        Public Property valor As String

        Public Sub New(i As Integer, val As String)
            id = i
            valor = val
        End Sub
    End Class
    ''' <summary>
    ''' Appends labels to the strip without clearing it, so each call adds a full set. The company
    ''' label appears only when more than one company exists, the cash label only for an open
    ''' operation, and the version only when one is passed.
    ''' </summary>
    Public Sub BarraDeEstado(ByVal BarraStado As StatusStrip, Optional ByVal CurrentVersion As String = "")
        With BarraStado
            .Font = New Font("Verdana", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(0, 580)
            .Name = "StatusStrip"
            .Padding = New Padding(1, 0, 19, 0)
            .Size = New Size(1001, 22)
            .Text = "StatusStrip"
        End With

        If ClsEnumerados.Instancia.Empresas.Count > 1 Then
            Dim EmpresaToolStripStatusLabel As New ToolStripStatusLabel
            With EmpresaToolStripStatusLabel
                .Name = "EmpresaToolStripStatusLabel"
                .Size = New Size(62, 17)
                .Text = "Empresa: " & ClsVariablesSesion.Instancia.Empresa.razonsocial.ToUpper
            End With
            BarraStado.Items.Add(EmpresaToolStripStatusLabel)
        End If

        Dim SucursalToolStripStatusLabel As New ToolStripStatusLabel
        With SucursalToolStripStatusLabel
            .Image = My.Resources.house
            .Margin = New Padding(20, 3, 0, 2)
            .Name = "SucursalToolStripStatusLabel"
            .Size = New Size(76, 17)
            .Text = ClsVariablesSesion.Instancia.Sucursal.nombre
        End With
        BarraStado.Items.Add(SucursalToolStripStatusLabel)

        Dim UsuarioToolStripStatusLabel As New ToolStripStatusLabel
        With UsuarioToolStripStatusLabel
            .Image = My.Resources.user
            .Margin = New Padding(20, 3, 0, 2)
            .Name = "UsuarioToolStripStatusLabel"
            .Size = New Size(71, 17)
            .Text = ClsVariablesSesion.Instancia.Usuario.usuario & " (" & ClsVariablesSesion.Instancia.Usuario.nombre & ")"
        End With
        BarraStado.Items.Add(UsuarioToolStripStatusLabel)

        ' An id of 0 or less means there is no cash operation.
        If ClsVariablesSesion.Instancia.CajaOperacion.id > 0 AndAlso ClsVariablesSesion.Instancia.CajaOperacion.vCerrada = False Then
            Dim CajaToolStripStatusLabel As New ToolStripStatusLabel
            With CajaToolStripStatusLabel
                .Image = My.Resources.caja_registradora
                .Margin = New Padding(20, 3, 0, 2)
                .Name = "CajaToolStripStatusLabel"
                ' An operation opened today shows only its opening time, such as 08:30. One opened
                ' on another day shows date and time in the current culture's short pattern.
                If ClsVariablesSesion.Instancia.CajaOperacion.apertura.Date = ClsVariablesSesion.Instancia.FechaHoy.Date Then
                    .Text = String.Format("{0} {1}", ClsVariablesSesion.Instancia.CajaOperacion.Caja.nombre, ClsVariablesSesion.Instancia.CajaOperacion.apertura.ToString("HH:mm"))
                Else
                    .Text = String.Format("{0} {1}", ClsVariablesSesion.Instancia.CajaOperacion.Caja.nombre, ClsVariablesSesion.Instancia.CajaOperacion.apertura.ToString("g"))
                End If
            End With
            BarraStado.Items.Add(CajaToolStripStatusLabel)
        End If

        If CurrentVersion.Length > 0 Then
            Dim VersionToolStripStatusLabel As New ToolStripStatusLabel
            With VersionToolStripStatusLabel
                .Margin = New Padding(20, 3, 0, 2)
                .Name = "VersionToolStripStatusLabel"
                .Size = New Size(54, 17)
                .Text = "Version: " & CurrentVersion
            End With
            BarraStado.Items.Add(VersionToolStripStatusLabel)
        End If

        Dim DomonioToolStripStatusLabel As New ToolStripStatusLabel
        With DomonioToolStripStatusLabel
            .Margin = New Padding(20, 3, 0, 2)
            .Name = "DominioToolStripStatusLabel"
            .Size = New Size(71, 17)
            .Text = "Host: " & ClsVariablesSesion.DbDomain
        End With
        BarraStado.Items.Add(DomonioToolStripStatusLabel)

        Dim DiaHoy As New ToolStripStatusLabel
        With DiaHoy
            .Image = My.Resources.calendar_check.ToBitmap
            .TextAlign = ContentAlignment.MiddleRight
            .Margin = New Padding(20, 3, 0, 2)
            .Name = "DominioToolStripStatusLabel"
            .Size = New Size(71, 17)
            ' The day name comes from the Spanish culture and StrConv capitalizes it, so lunes
            ' becomes Lunes. The date after it uses the default string conversion.
            Dim infoCultura As New System.Globalization.CultureInfo("es-ES")
            Dim dia As String = infoCultura.DateTimeFormat.GetDayName(ClsVariablesSesion.Instancia.FechaHoy.DayOfWeek)
            dia = StrConv(dia, VbStrConv.ProperCase)
            .Text = dia & " " & ClsVariablesSesion.Instancia.FechaHoy
        End With
        BarraStado.Items.Add(DiaHoy)

        ' Clearing the field makes the Sesion getter create a new record below, so each call
        ' inserts a separate session row.
        Sesion = Nothing

        ' A failed insert is only logged, so the status bar is still shown without a session
        ' record.
        Try
            With Sesion
                .usuario_id = ClsVariablesSesion.Instancia.Usuario.id
                .sucursal_id = ClsVariablesSesion.Instancia.Sucursal.id
                .ingreso = FechaHora
                .Adicional.setAdicional("VERSION", CurrentVersion)
                .Adicional.setAdicional("HOST", ClsVariablesSesion.DbDomain)
                .Adicional.setAdicional("DATABASE", ClsVariablesSesion.Db)
                .Adicional.setAdicional("CONNECTION_ID", ClsVariablesSesion.Instancia.getConn.ServerThread)
                .Adicional.setAdicional("NOMBRE_EQUIPO", My.Computer.Name)
                .Adicional.setAdicional("SO", My.Computer.Info.OSFullName)
                .Adicional.setAdicional("SO_VERSION", My.Computer.Info.OSVersion)
                .Adicional.setAdicional("CULTUREINFO", My.Computer.Info.InstalledUICulture.ToString)
                .Insert(getConn, gettrn)
            End With
        Catch ex As Exception
            My.Application.Log.WriteEntry(ex.Message)
        End Try

        ' FindForm returns Nothing when the strip is not yet on a form, so the strip must already
        ' be placed before this call. The handler closes the session row inserted above.
        AddHandler BarraStado.FindForm.FormClosed, AddressOf MDIPrincipal_FormClosed

    End Sub

    ''' <summary>
    ''' Stamps the end time on the same Sesion object that BarraDeEstado inserted and saves it.
    ''' Errors are only logged, so the form still closes.
    ''' </summary>
    Private Sub MDIPrincipal_FormClosed(sender As Object, e As FormClosedEventArgs)
        Try
            Sesion.egreso = FechaHora
            Sesion.Update(getConn, gettrn)
        Catch ex As Exception
            My.Application.Log.WriteEntry(ex.Message)
        End Try
    End Sub


End Class
