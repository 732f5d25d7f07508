' Resolves which actions a role may perform by reading Permissao_Atividade, filling Boolean arrays
' for the tab screen and for registration screens. Both fillers grant everything when id_nivel is
' not positive, and otherwise call Atividade once per slot. Atividade opens a connection when it
' gets none and closes only what it opened. The EncerrarCtaSemCupom value from Parametros row 1,
' read by LerPermissaoExtra, further limits activity 1030 on both paths.
Option Explicit On

Imports System.Data.OleDb

Public Class Permissao

    Public Shared Sub LerPermissoesComanda(ByRef cn As OleDb.OleDbConnection, _
                            ByVal id_nivel As Integer, ByVal id_papel As Integer, _
                            ByRef maPermissao() As Boolean)
        Try

            ' The array needs at least nine slots, 0 to 8; a shorter one raises an index error
            ' that the Catch shows, leaving the slots filled so far.
            If id_nivel > 0 Then
                maPermissao(0) = Atividade(id_papel, 1001, cn) 'movimentação de comandas
                maPermissao(1) = Atividade(id_papel, 1002, cn) '''''Imprimir conta
                maPermissao(2) = Atividade(id_papel, 1003, cn) ''''Fechar conta
                maPermissao(3) = Atividade(id_papel, 1004, cn) ''''Deficionar ponto
                maPermissao(4) = Atividade(id_papel, 1010, cn) ''''Perda produto
                maPermissao(5) = Atividade(id_papel, 1015, cn) ''''Solicitações
                maPermissao(6) = Atividade(id_papel, 1020, cn) '''pesquisa de comandas
                maPermissao(7) = Atividade(id_papel, 1025, cn) '''Encarregados
                maPermissao(8) = Atividade(id_papel, 1030, cn)  'encerrar com cupom 
            Else
                Dim i As Integer
                'tem permissão para todo mundo
                'colocar True
                For i = 0 To maPermissao.Length - 1
                    maPermissao(i) = True
                Next
                ' Even with full access, slot 8 follows the Parametros value, matching what
                ' Atividade applies to code 1030.
                maPermissao(8) = LerPermissaoExtra(cn)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "LerPermissoesComanda")
        End Try
    End Sub

    Public Shared Sub LerPermissaoCadastro(ByRef cn As OleDb.OleDbConnection, _
                            ByVal id_nivel As Integer, ByVal id_papel As Integer, _
                            ByVal id_basico As Integer, ByRef maPermissao() As Boolean)

        Dim i As Integer
        Try
            ' id_basico is ByVal, so the increment stays local. Slot i asks for id_basico + 1 + i;
            ' a base of 2000 with three slots asks for 2001, 2002 and 2003.
            id_basico += 1
            For i = 0 To maPermissao.Length - 1
                If id_nivel > 0 Then
                    maPermissao(i) = Atividade(id_papel, id_basico + i, cn) 'incluir produto
                Else
                    'tem permissão para todo mundo
                    'colocar True
                    maPermissao(i) = True
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "LerPermissaoCadastro")
        End Try
    End Sub

    Public Shared Function Atividade(ByVal Id_Papel As Integer, _
                     ByVal Id_Permissao As Integer, _
                     Optional ByRef cn As OleDb.OleDbConnection = Nothing) As Boolean

        Dim Tem_Atividade As Boolean = True
        ' stateCN stays Closed unless cn was open on entry, so Finally closes only a connection
        ' this function opened and leaves a caller's open one alone.
        Dim stateCN As ConnectionState = ConnectionState.Closed
        Dim sSQL As String

        Try

            If cn Is Nothing OrElse cn.State <> ConnectionState.Open Then
                ' cn is ByRef, so a connection opened here is written back to the caller's
                ' variable. If opening fails, Exit Function skips the Return and the function
                ' yields its default False.
                If Not AbreConexaoBancoDados(cn, True, Nothing) Then
                    Exit Function
                End If
            Else
                stateCN = cn.State
            End If

            ' CBool maps a nonzero result, such as -1, to True and zero to False.
            sSQL = "SELECT Permitido FROM Permissao_Atividade " & _
                   "WHERE Id_Papel = @Id_Papel AND Id_Permissao = @Id_Permissao"
            ' If the query throws, the result is False after the message box.
            Tem_Atividade = CBool(Oper_Dados.GetFirstColumn(cn, sSQL, -1, _
                                        "@Id_Papel", Id_Papel, _
                                        "@Id_Permissao", Id_Permissao))

            ' AndAlso reads the Parametros value only when the role already holds the permission.
            If Id_Permissao.Equals(1030) Then
                'a opção necessita da existência do ECF
                'valido se o ECF está instalado
                Tem_Atividade = Tem_Atividade AndAlso Permissao.LerPermissaoExtra(cn)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Atividade")
            Tem_Atividade = False
        Finally
            If stateCN <> ConnectionState.Open AndAlso cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        Return Tem_Atividade
    End Function

    ''' <summary>
    ''' Uses cn as given, without opening or closing it, so the caller must supply a usable
    ''' connection.
    ''' </summary>
    Public Shared Function LerPermissaoExtra(ByRef cn As OleDb.OleDbConnection) As Boolean

        'encerrar sem cupom
        Return CBool(Oper_Dados.GetFirstColumn(cn, _
                    "SELECT EncerrarCtaSemCupom FROM Parametros WHERE Id = @Id", -1, _
                    "@Id", 1))
    End Function

End Class
