' Applies access rules to a menu and its toolbar buttons, pairing them by equal numeric Tag
' values. The menu, toolbar, a reader of permission rows and the expired-license flag come through
' write-only properties and must be set before PermissaoMenu. With an expired license it disables
' items not released by MenuBloqueavel.NaoBloquear. With a reader it sets items from the rows, and
' otherwise it re-enables disabled items.
Imports System.Data.OleDb

Public Class PermissaoAcesso

    Private m_MenuStrip As MenuStrip
    Private m_ToolStrip As ToolStrip
    Private m_datareader As OleDbDataReader = Nothing
    Private mbLicencavencida As Boolean = False

    Public WriteOnly Property MenuStrip() As MenuStrip
        Set(ByVal Value As MenuStrip)
            m_MenuStrip = Value
        End Set
    End Property

    Public WriteOnly Property ToolStrip() As ToolStrip
        Set(ByVal Value As ToolStrip)
            m_ToolStrip = Value
        End Set
    End Property

    Public WriteOnly Property DataReader() As OleDbDataReader
        Set(ByVal Value As OleDbDataReader)
            m_datareader = Value
        End Set
    End Property


    Public WriteOnly Property LicençaVencida() As Boolean
        Set(ByVal value As Boolean)
            mbLicencavencida = value
        End Set
    End Property

    Public Sub PermissaoMenu()
        If mbLicencavencida Then
            'a licença do sistema está vencida
            DesativaTodos()

        ElseIf Not m_datareader Is Nothing Then
            DesativarMenu(m_datareader)

        Else
            AtivarTodosMenu()

        End If

    End Sub

    ''' <summary>
    ''' Each reader row holds a tag in column 0 and an enabled flag in column 1. The first menu item
    ''' with that tag takes the flag, and the matching toolbar button follows. The reader is read to
    ''' the end but not closed here.
    ''' </summary>
    Private Sub DesativarMenu(ByRef dr As OleDbDataReader)

        Try
            Dim lista_item As List(Of ToolStripItem) = ListaMenu.Lista(m_MenuStrip)

            Do While dr.Read()
                For Each tsm As ToolStripItem In lista_item
                    Try

                        If CInt(tsm.Tag) = CInt(dr(0)) Then
                            tsm.Enabled = CBool(dr(1))
                            DesativaBotão(CInt(tsm.Tag), tsm.Enabled)
                            Exit For
                        End If
                    Catch ex As Exception
                        'erro de conversão ao ler tag no menu ou erro ao atribuir algum valor
                        MessageBox.Show("atribuir valor na propriedade Tag do menu: " & tsm.Text)
                    End Try
                Next
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only disabled items are touched. If an item's Tag does not convert, the item is already
    ''' enabled but its button is skipped, and the empty Catch moves on.
    ''' </summary>
    Private Sub AtivarTodosMenu()
        Dim lista_item As List(Of ToolStripItem) = ListaMenu.Lista(m_MenuStrip)

        For Each tsi As ToolStripItem In lista_item
            Try
                'somente desativei, não vou ativar !!!
                If tsi.Enabled = False Then
                    tsi.Enabled = True
                    DesativaBotão(CInt(tsi.Tag), True)
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Scans only the toolbar's top-level buttons and split buttons and sets the first whose Tag
    ''' equals Id_Tag. Under On Error Resume Next a Tag that fails to convert skips the assignment,
    ''' so bIgual stays False and the scan goes on.
    ''' </summary>
    Private Sub DesativaBotão(ByVal Id_Tag As Integer, _
                ByVal Opcao As Boolean)

        'para desativar o botão da sua respectiva ferramente
        On Error Resume Next
        Dim tsb As ToolStripItem

        For Each tsb In m_ToolStrip.Items
            If TypeOf tsb Is ToolStripButton OrElse _
                        TypeOf tsb Is ToolStripSplitButton Then
                Dim bIgual As Boolean = False
                bIgual = (CInt(tsb.Tag) = Id_Tag)
                If bIgual Then
                    tsb.Enabled = Opcao
                    Exit For
                End If
            End If
        Next
    End Sub

    Private Sub DesativaTodos()
        'desativa apenas aqueles que fazer bizu
        On Error Resume Next
        Dim lista_item As List(Of ToolStripItem) = ListaMenu.Lista(m_MenuStrip)
        Dim Id_Tag As Integer

        For Each tsm As ToolStripItem In lista_item
            ' Under On Error Resume Next a Tag that fails to convert leaves Id_Tag with the
            ' previous item's value, or 0 for the first item.
            Id_Tag = CInt(tsm.Tag)
            If Not MenuBloqueavel.NaoBloquear(Id_Tag) Then
                tsm.Enabled = False
                DesativaBotão(Id_Tag, False)
            End If
        Next

    End Sub
End Class
