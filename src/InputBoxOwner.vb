''' <summary>
''' Caixa de entrada de texto aberta sobre a janela ativa. Devolve o texto digitado, ou "" quando
''' cancelada; Oculto mostra asteriscos no lugar do texto.
''' </summary>
Public Class InputBoxOwner

    Public Overloads Function ShowDialog(ByVal Mensagem As String, ByVal Titulo As String, ByVal ValorPadrao As String, ByVal Oculto As Boolean) As String
        Me.Text = Titulo
        Mensagem_Label.Text = Mensagem
        Valor_TextBox.Text = ValorPadrao
        Valor_TextBox.UseSystemPasswordChar = Oculto
        If MyBase.ShowDialog(Form.ActiveForm) = Windows.Forms.DialogResult.OK Then Return Valor_TextBox.Text
        Return String.Empty
    End Function

End Class
