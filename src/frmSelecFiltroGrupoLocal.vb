Public Class frmSelecFiltroGrupoLocal

#Region "Declarações"

    ''' <summary>
    ''' Each id stays -1 unless its filter is checked when the user confirms.
    ''' </summary>
    Private id_filtro_grupo As Integer = -1

    Private id_filtro_local As Integer = -1

    ''' <summary>
    ''' -1 means no filter, 0 group only, 1 location only, 2 both.
    ''' </summary>
    Private tipo_filtro As Integer = -1

#End Region

#Region "Propriedades"

    Public ReadOnly Property FiltroGrupo() As Integer
        Get
            Return id_filtro_grupo
        End Get
    End Property

    Public ReadOnly Property FiltroLocal() As Integer
        Get
            Return id_filtro_local
        End Get
    End Property

    Public ReadOnly Property TipoFiltro() As Integer
        Get
            Return tipo_filtro
        End Get
    End Property

#End Region

#Region "Código"

    ''' <summary>
    ''' The lists are the calling screen's own data sources; only the binding settings are copied
    ''' from its combo boxes.
    ''' </summary>
    Public Sub New(ByRef cbo_grupo As System.Windows.Forms.ComboBox, ByRef cbo_local As System.Windows.Forms.ComboBox)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Copia as propriedades da combo box grupo passada para a combo box do formulário 
        With Me.Grupo_ComboBox
            .FlatStyle = cbo_grupo.FlatStyle
            .ValueMember = cbo_grupo.ValueMember
            .DisplayMember = cbo_grupo.DisplayMember
            ' DataSource is assigned after ValueMember and DisplayMember so both already apply
            ' when the list binds.
            .DataSource = cbo_grupo.DataSource
        End With

        'Copia as propriedades da combo box local  passada para a combo box do formulário 
        With Me.Local_ComboBox
            .FlatStyle = cbo_local.FlatStyle
            .ValueMember = cbo_local.ValueMember
            .DisplayMember = cbo_local.DisplayMember
            .DataSource = cbo_local.DataSource

        End With

    End Sub

    '/// <summary>
    '///    Função responsável por carregar o formulario
    '/// </summary>
    Private Sub frmSelecFiltroGrupoLocal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Grupo_ico
        'destiva os filtros
        Me.Grupo_ComboBox.Enabled = SelecionarGrupo_CheckBox.Checked
        ' Location starts unchecked in the designer, so its list opens disabled.
        Me.Local_ComboBox.Enabled = SelecionarLocal_CheckBox.Checked
    End Sub


    '/// <summary>
    '///    Função responsável por CONFIRMAR AS CONFIGURAÇÕES DO FILTRO
    '/// </summary>
    Private Sub Aceitar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click
        'seta o resultado OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' With neither box checked, both ids keep -1.
        If Me.SelecionarGrupo_CheckBox.Checked OrElse Me.SelecionarLocal_CheckBox.Checked Then

            AtribuiIdFiltro()

        Else

            'define que não escolheu nenhum filtro
            Me.tipo_filtro = -1

        End If

        'fecha
        Me.Close()

    End Sub

    '/// <summary>
    '///    Função responsável por SAIR DA JANELA
    '/// </summary>
    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    Private Sub AtribuiIdFiltro()

        Try

            ' The case with both boxes checked must be tested first, since either single branch
            ' would also match it.
            If Me.SelecionarGrupo_CheckBox.Checked AndAlso Me.SelecionarLocal_CheckBox.Checked Then

                Me.tipo_filtro = 2

                ' A Nothing SelectedValue, as with an empty list, converts to 0, not -1.
                Me.id_filtro_grupo = CInt(Me.Grupo_ComboBox.SelectedValue)

                Me.id_filtro_local = CInt(Me.Local_ComboBox.SelectedValue)


            ElseIf SelecionarGrupo_CheckBox.Checked Then

                Me.tipo_filtro = 0

                Me.id_filtro_grupo = CInt(Me.Grupo_ComboBox.SelectedValue)

            ElseIf SelecionarLocal_CheckBox.Checked Then

                Me.tipo_filtro = 1

                Me.id_filtro_local = CInt(Me.Local_ComboBox.SelectedValue)

            End If

        Catch ex As Exception
            ' Errors are only shown; the dialog still closes with OK and keeps whatever was
            ' assigned before the failure.
            MessageBox.Show(ex.Message, "frmSelecGrupoLocal.AtribuiIdFiltro")
        End Try

    End Sub

    '/// <summary>
    '///    Checkbox filtrar grupo
    '/// </summary>
    Private Sub SelecionarGrupo_CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelecionarGrupo_CheckBox.CheckedChanged
        Me.Grupo_ComboBox.Enabled = Me.SelecionarGrupo_CheckBox.Checked
    End Sub

    '/// <summary>
    '///    Checkbox filtrar local
    '/// </summary>
    Private Sub SelecionarLocal_CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelecionarLocal_CheckBox.CheckedChanged
        Me.Local_ComboBox.Enabled = Me.SelecionarLocal_CheckBox.Checked
    End Sub

#End Region


End Class
