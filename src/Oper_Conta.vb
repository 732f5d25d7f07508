' Account actions: summary report, customer coupon, delivery coupon and transfer form. Each entry
' point first fills in missing account data through LerDadosConta, which opens and closes its own
' connection. The values then go to a Relatorios report or to a form. The delivery path also
' writes a changed delivery fee back to Clientes once a coupon number is known.
Imports System.Data.OleDb
Public Class Oper_Conta

    Public Shared Sub ResumoConta(ByVal id_conta As Integer, ByVal nomeconta As String)

        ' The literal zeros only satisfy the ByRef parameters; the values read into them are
        ' discarded.
        If nomeconta Is Nothing OrElse nomeconta = String.Empty Then LerDadosConta(id_conta, nomeconta, 0, 0, 0)

        Dim relatorios As New Relatorios
        relatorios.ResumodaConta(id_conta, nomeconta)
        relatorios = Nothing

    End Sub

    Public Shared Function CupomContaNormal(ByVal id_conta As Integer) As Windows.Forms.DialogResult

        Dim nomeconta As String = String.Empty
        Dim quantpessoas As Integer = 1
        Dim numerocupom As Integer = 0
        Dim adiantamento As Decimal = 0

        ' Values that are not read keep the defaults above; for example, a missing row gives an
        ' empty name and one person.
        LerDadosConta(id_conta, nomeconta, quantpessoas, numerocupom, adiantamento)

        Dim frm As New frmConfRelatCupom
        frm.NomeConta = nomeconta
        frm.QuantidadePessoas = quantpessoas

        Dim sqyDialog As DialogResult = frm.ShowDialog()

        If sqyDialog = Windows.Forms.DialogResult.OK Then
            ' The count edited in the dialog is what gets printed; the name stays as it was read.
            quantpessoas = frm.QuantidadePessoas
            Dim rela As New Relatorios
            rela.EmiteCupomConta(id_conta, nomeconta, numerocupom, quantpessoas, adiantamento, "Comanda", 0, Date.MinValue)
            rela = Nothing
        End If
        frm.Dispose()
        Return sqyDialog
    End Function

    Public Shared Sub TransfereConta(ByVal id_conta As Integer, ByVal nomeconta As String, Optional ByVal origem As Integer = 0)

        If nomeconta Is Nothing OrElse nomeconta = String.Empty Then LerDadosConta(id_conta, nomeconta, 0, 0, 0)


        Dim frm As frmTransfereConta
        frm = New frmTransfereConta
        With frm
            ' The form is shown non-modally as an MDI child, so this method returns while the form
            ' stays open.
            .MdiParent = MDIParent1
            .CodigoConta = id_conta
            .NomeConta = nomeconta
            .Origem = origem
            .Show()
            ' Focus is set after Show, because a control on a form that is not yet visible cannot
            ' take focus.
            .CodigoConta2_TextBox.Focus()
        End With

    End Sub

    ''' <summary>
    ''' Outputs are assigned only when a row is found; otherwise they keep the caller's values. If
    ''' the connection cannot be opened, nothing is read or shown.
    ''' </summary>
    Private Shared Sub LerDadosConta(ByVal id_conta As Integer, ByRef nomeconta As String, _
                                     ByRef quantpessoas As Integer, ByRef numerocupom As Integer, _
                                     ByRef adiantamento As Decimal)
        Dim cn As Data.OleDb.OleDbConnection = Nothing

        If AbreConexaoBancoDados(cn, True, Nothing) Then

            Dim sqy As String

            sqy = "SELECT Nome, NumeroCupom, QuantPessoas, Adiantamento " & _
                  "FROM Contas WHERE Id_Conta = @Id_Conta"
            Try
                Dim dr As OleDb.OleDbDataReader
                dr = Oper_Dados.GetDataReader(cn, sqy, "@Id_Conta", id_conta)
                If dr.Read() Then
                    nomeconta = dr.Item("Nome").ToString
                    numerocupom = Converte.CToInt(dr.Item("NumeroCupom"), 0)
                    quantpessoas = Converte.CToInt(dr.Item("QuantPessoas"), 0)
                    ' A zero or negative people count becomes 1; for example, 0 people is printed
                    ' as 1.
                    If quantpessoas <= 0 Then quantpessoas = 1 '- Atualiza o banco de dados
                    adiantamento = Converte.CToDec(dr.Item("Adiantamento"))
                End If
                dr.Close() 'fecha a conexao
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmQuadroContas: LerDadosConta")
            Finally
                cn.Close()
            End Try

        End If

    End Sub

'LÓGICA DO DELIVERY
    '- Este método imprime o cupom do delivery.
    Public Shared Function CupomContaDelivery(ByVal Id_Conta As Integer, ByVal NomeConta As String, _
                           ByRef TaxaEntrega As Decimal, ByRef NumeroCupom As Integer) As System.Windows.Forms.DialogResult

        Dim iVias As Integer = 1
        Dim sEntregador As String = String.Empty
        Dim sObservacao As String = String.Empty

        ' The original fee is kept so the code can tell whether the user changed it in the dialog.
        Dim dTaxaEntrega As Decimal = TaxaEntrega

        Dim fSelTaEntrega As New frmSelDadosDelivery
        fSelTaEntrega.TaxaEntrega = TaxaEntrega
        fSelTaEntrega.NomeConta = NomeConta

        Dim Retorno As System.Windows.Forms.DialogResult = fSelTaEntrega.ShowDialog

        If Retorno = Windows.Forms.DialogResult.OK Then

            sEntregador = fSelTaEntrega.Entregador
            ' TaxaEntrega is ByRef, so the caller receives the fee chosen here.
            TaxaEntrega = fSelTaEntrega.TaxaEntrega
            iVias = fSelTaEntrega.NumeroVias
            sObservacao = fSelTaEntrega.Observação

            fSelTaEntrega.Dispose()

            Dim rela As New Relatorios

            rela.EmiteCupomDelivery(Id_Conta, NomeConta, TaxaEntrega, sEntregador, iVias, sObservacao, NumeroCupom)

            rela = Nothing

            ' Example: fee 5.00 edited to 7.00 with NumeroCupom above zero after printing, so the
            ' new fee is written. An unchanged fee or a NumeroCupom of 0 skips the write.
            If dTaxaEntrega <> TaxaEntrega Then
                If NumeroCupom > 0 Then 'impressão OK
                    Dim cn As OleDbConnection = Nothing
                    If AbreConexaoBancoDados(cn, True, Nothing) Then
                        '- id=Id_Conta (ver o comando GUARDA da classe Delivery.)
                        Dim qy As String = "UPDATE Clientes SET TaxaEntrega = @TaxaEntrega WHERE Id_Cliente = @Id_Cliente"
                        ' Errors in this update are ignored; the coupon has already been printed
                        ' at this point.
                        Try
                            Using cm As New OleDbCommand
                                cm.Connection = cn
                                ' OleDb binds parameters by position, so they are added in the
                                ' order the placeholders appear.
                                cm.Parameters.AddWithValue("@TaxaEntrega", TaxaEntrega)
                                cm.Parameters.AddWithValue("@Id_Cliente", Id_Conta)
                                Oper_Dados.ExecutaSQL(cm, qy, True)
                            End Using
                        Catch ex As Exception
                        Finally
                            cn.Close()
                        End Try
                    End If
                End If
            End If
        Else
            fSelTaEntrega.Dispose()
        End If

        Return Retorno
    End Function

End Class
