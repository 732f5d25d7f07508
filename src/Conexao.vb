''' <summary>
''' Opens and reopens the program's OleDb database connections. AbreConexaoBancoDados builds a new
''' connection from the given string or gsStringConexao, hands it back through its ByRef argument
''' and returns whether it opened. OpenConection reopens such a connection only when it is not open.
''' </summary>
Public Class Conexao
    ''' <summary>
    ''' O uso do retorno desta funcao eh critico
    ''' Em muitos locais do programa, o seu sucesso eh imprescindivel
    ''' </summary>
    Public Shared Function AbreConexaoBancoDados(ByRef oCnOleDB As System.Data.OleDb.OleDbConnection, _
                                          Optional ShowFalha As Boolean = True, _
                                          Optional StringConexao As String = Nothing) As Boolean

        If IsNothing(StringConexao) Then
            StringConexao = gsStringConexao
        End If
        Dim Estado As Integer = 0
        Try
            ' The caller's variable gets the new object even when Open then fails, so after a
            ' False result it holds an unopened connection.
            oCnOleDB = New System.Data.OleDb.OleDbConnection(StringConexao)
            oCnOleDB.Open()
            Estado = oCnOleDB.State
            If Estado <> ConnectionState.Open Then
                Throw New Exception(My.Resources.F02_NAOABRIUBANCODADOS)
            End If

        Catch ex As Exception
            If ShowFalha Then
                Dim Mensagem As String = ex.Message
                ' The extra hint lines are left off for strings containing "Pedidos.MDB" or
                ' "Receitas.MDB"; this match is case-sensitive.
                If Not StringConexao.Contains("Pedidos.MDB") AndAlso _
                       Not StringConexao.Contains("Receitas.MDB") Then
                    Mensagem &= vbLf & vbCr & vbLf & _
                           My.Resources.C01_SEMCONEXAODB_1 & vbCrLf & _
                           My.Resources.C01_SEMCONEXAODB_2
                End If
                MessageBox.Show(Mensagem, My.Resources.C01_SEMCONEXAODB_3)
            End If
        End Try
        Return Estado = ConnectionState.Open
    End Function

    ''' <summary>
    ''' Reabre a conexão criada por AbreConexaoBancoDados quando ela estiver fechada.
    ''' </summary>
    Public Shared Sub OpenConection(ByRef oCnOleDB As System.Data.OleDb.OleDbConnection)
        If oCnOleDB.State <> ConnectionState.Open Then oCnOleDB.Open()
    End Sub
End Class
