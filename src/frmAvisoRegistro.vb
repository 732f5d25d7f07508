''' <summary>
''' Shows a modal notice with three choices and reports the user's choice to its caller through
''' DialogResult: OK to continue, Cancel to quit, or Yes once registration succeeds. The caller sets
''' IdAplicativo and TituloAplicativo, which are kept in private fields and read only when the
''' register button opens frmAtivarRegistro. That window gets the lower-cased title appended to its
''' caption and receives the application id. Its result then decides whether this notice closes as
''' registered, closes as cancelled, or stays open. Any exception raised along the way is shown in a
''' message box and not passed on.
''' </summary>
Public Class frmAvisoRegistro

#Region "Propriedades"
   Private mi_Id_Aplicativo As Integer
   Private mstr_AppTitulo As String


   Public WriteOnly Property IdAplicativo() As Integer
      Set(ByVal ai_valor As Integer)
         mi_Id_Aplicativo = ai_valor
      End Set
   End Property


   Public WriteOnly Property TituloAplicativo() As String
      Set(ByVal Value As String)
         mstr_AppTitulo = Value
      End Set
   End Property

#End Region

   Private Sub frmAvisoRegistro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Me.Icon = MDIParent1.Icon

      ' The notice always opens at its designed size, even if it was set to open maximized.
      If Me.WindowState = FormWindowState.Maximized Then
         Me.WindowState = FormWindowState.Normal
      End If

      Me.PictureBox1.Image = MDIParent1.Icon.ToBitmap
   End Sub

   Private Sub ContinuarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinuarButton.Click
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
   End Sub

   Private Sub SairButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SairButton.Click
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
      Me.Close()
   End Sub

   Private Sub RegistrarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarButton.Click
      Try
         With frmAtivarRegistro
            ' Throws if TituloAplicativo was never set; the Catch below shows the message and the
            ' notice stays open.
            .Text &= Space(1) & Me.mstr_AppTitulo.ToLower
            .IdAplicativo = Me.mi_Id_Aplicativo
            ' The result is kept in oRet so it can still be checked after the activation window is
            ' disposed on the next line.
            Dim oRet As DialogResult = .ShowDialog(Me)
            .Dispose()

            Select Case oRet
               ' Yes tells the caller the program is now registered, unlike OK, which only
               ' continues the trial.
               Case Windows.Forms.DialogResult.Yes
                  Me.DialogResult = Windows.Forms.DialogResult.Yes
                  Me.ContinuarButton.Enabled = True
                  Me.Close()

               ' Retry, Ignore and Abort have empty arms, so for those results the notice stays
               ' open.
               Case Windows.Forms.DialogResult.Retry
               Case Windows.Forms.DialogResult.Cancel
                  ' Cancel in the activation window quits, exactly as the Sair button does.
                  Me.SairButton.PerformClick()

               Case Windows.Forms.DialogResult.Ignore
               Case Windows.Forms.DialogResult.Abort
            End Select
         End With
      Catch ex As Exception
         MessageBox.Show(ex.Message, "frmAvisoRegistro.RegistrarButton_Click")
      End Try
   End Sub
End Class
