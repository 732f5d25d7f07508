''' <summary>
''' Stores form state under the "Formularios" section, keyed by form name or a caller key plus
''' suffixes such as ".Top". The caller keeps an array ordered top, left, height, width. The Ler
''' methods fill that array from the settings, using its current values as defaults, then apply it.
''' The Salva methods compare the form with the array and write only changed values.
''' </summary>
Public Class ConfigForm
    Private Const CHV_CONFIG_FORM As String = "Formularios"
    Private Const CHV_HEIGHT As String = ".Height"
    Private Const CHV_WIDTH As String = ".Width"
    Private Const CHV_TOP As String = ".Top"
    Private Const CHV_LEFT As String = ".Left"
    Private Const CHV_MAXIMIZADO As String = ".Maximizado"

    Public Sub New()

    End Sub

    Public Overloads Shared Sub LerConfigForm(ByRef frm As Form, ByRef aDimForm As Integer(), Optional ByVal AtribuirWidth As Boolean = True, Optional ByVal AtribuirHeight As Boolean = True, _
                                              Optional ByVal LerDimSeFrmMax As Boolean = False, Optional ByVal sChave As String = vbNullString, Optional ByVal NuncaMaximizado As Boolean = False)
        Dim bMaximizado As Boolean = False

        ' vbNullString is Nothing, so the form name is the key unless a caller passes one.
        If sChave Is Nothing Then sChave = frm.Name

        Try
            ' A stored "1" converts to True; any read or conversion failure leaves bMaximizado
            ' False and keeps the array's earlier values.
            bMaximizado = CType(AppConfigTrab.LerAppConfig(CHV_CONFIG_FORM, sChave & CHV_MAXIMIZADO, "0", True, ""), Boolean)
            If bMaximizado Then
                frm.WindowState = FormWindowState.Maximized
            End If

            ' For a maximized form the bounds are read only if LerDimSeFrmMax is set, so the
            ' caller's array can still hold them.
            If Not bMaximizado OrElse LerDimSeFrmMax Then
                aDimForm(0) = CType(AppConfigTrab.LerAppConfig(CHV_CONFIG_FORM, sChave & CHV_TOP, aDimForm(0).ToString, True, ""), Integer)
                aDimForm(1) = CType(AppConfigTrab.LerAppConfig(CHV_CONFIG_FORM, sChave & CHV_LEFT, aDimForm(1).ToString, True, ""), Integer)
                aDimForm(2) = CType(AppConfigTrab.LerAppConfig(CHV_CONFIG_FORM, sChave & CHV_HEIGHT, aDimForm(2).ToString, True, ""), Integer)
                aDimForm(3) = CType(AppConfigTrab.LerAppConfig(CHV_CONFIG_FORM, sChave & CHV_WIDTH, aDimForm(3).ToString, True, ""), Integer)
            End If
        Catch ex As Exception
            'Não teve uma seçao correspondente
        End Try

        ' Values of zero or below count as unset and are not applied, so a saved Top of 0 is
        ' ignored.
        If Not bMaximizado OrElse NuncaMaximizado Then
            If aDimForm(0) > 0 Then frm.Top = aDimForm(0)
            If aDimForm(1) > 0 Then frm.Left = aDimForm(1)
            If AtribuirWidth AndAlso aDimForm(3) > 0 Then frm.Width = aDimForm(3)
            If AtribuirHeight AndAlso aDimForm(2) > 0 Then frm.Height = aDimForm(2)
        End If

        ' NuncaMaximizado applies the saved bounds and then forces the window back to Normal even
        ' if it was stored maximized.
        If bMaximizado AndAlso NuncaMaximizado Then
            frm.WindowState = FormWindowState.Normal
        End If
    End Sub

    Public Overloads Shared Sub SalvaConfigForm(ByRef frm As Form, ByRef aDimForm As Integer(), Optional ByVal sChave As String = vbNullString)
        If sChave Is Nothing Then sChave = frm.Name

        Try
            ' A minimized form saves nothing, keeping the last normal values.
            If Not frm.WindowState = FormWindowState.Minimized Then
                If frm.WindowState = FormWindowState.Maximized Then
                    ' Only the flag is written, so the normal-state bounds saved earlier survive.
                    AppConfigTrab.SalvaAppConfig(CHV_CONFIG_FORM, sChave & CHV_MAXIMIZADO, "1", True, "")
                Else
                    AppConfigTrab.SalvaAppConfig(CHV_CONFIG_FORM, sChave & CHV_MAXIMIZADO, "0", True, "")
                    ' E.g. Top 120 against aDimForm(0)=100 writes "120" and sets aDimForm(0) to
                    ' 120, so the next save skips it.
                    If Not frm.Top = aDimForm(0) Then
                        AppConfigTrab.SalvaAppConfig(CHV_CONFIG_FORM, sChave & CHV_TOP, frm.Top.ToString, True, "")
                        aDimForm(0) = frm.Top
                    End If
                    If Not frm.Left = aDimForm(1) Then
                        AppConfigTrab.SalvaAppConfig(CHV_CONFIG_FORM, sChave & CHV_LEFT, frm.Left.ToString, True, "")
                        aDimForm(1) = frm.Left
                    End If
                    If Not frm.Height = aDimForm(2) Then
                        AppConfigTrab.SalvaAppConfig(CHV_CONFIG_FORM, sChave & CHV_HEIGHT, frm.Height.ToString, True, "")
                        aDimForm(2) = frm.Height
                    End If
                    If Not frm.Width = aDimForm(3) Then
                        AppConfigTrab.SalvaAppConfig(CHV_CONFIG_FORM, sChave & CHV_WIDTH, frm.Width.ToString, True, "")
                        aDimForm(3) = frm.Width
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only top and left are read, always keyed by frm.Name, with no window state.
    ''' </summary>
    Public Overloads Shared Sub LerPosicaoForm(ByRef frm As Form, ByRef aDimForm As Integer())

        Try
            aDimForm(0) = CType(AppConfigTrab.LerAppConfig(CHV_CONFIG_FORM, frm.Name & CHV_TOP, aDimForm(0).ToString, True, ""), Integer)
            aDimForm(1) = CType(AppConfigTrab.LerAppConfig(CHV_CONFIG_FORM, frm.Name & CHV_LEFT, aDimForm(1).ToString, True, ""), Integer)
        Catch ex As Exception
            'Não teve uma seçao correspondente
        End Try

        If aDimForm(0) > 0 Then frm.Top = aDimForm(0)
        If aDimForm(1) > 0 Then frm.Left = aDimForm(1)
    End Sub

    Public Overloads Shared Sub SalvaPosicaoForm(ByVal frm As Form, ByRef aDimForm As Integer())

        Try
            ' The array is not updated here, so later calls still compare against the values first
            ' loaded.
            If Not frm.Top = aDimForm(0) Then
                AppConfigTrab.SalvaAppConfig(CHV_CONFIG_FORM, frm.Name & CHV_TOP, frm.Top.ToString, True, "")
            End If
            If Not frm.Left = aDimForm(1) Then
                AppConfigTrab.SalvaAppConfig(CHV_CONFIG_FORM, frm.Name & CHV_LEFT, frm.Left.ToString, True, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
