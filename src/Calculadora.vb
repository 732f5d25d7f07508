' Starts Calc.EXE from the Windows system folder, or from the Windows folder if absent there. It
' warns when neither folder holds it and shows any launch error in a message box.
Imports System.IO
Imports System.Diagnostics.Process
Public Class Calculadora

    Public Shared Sub Show()
        Try

            Dim exeCalc As String = "\Calc.EXE"
            Dim spasta As String
            spasta = Ambiente.PastaWindowsSystem
            If Not File.Exists(spasta & exeCalc) Then
                spasta = Ambiente.PastaWindows
            End If

            If File.Exists(spasta & exeCalc) Then
                Start(spasta & exeCalc)
            Else
                MessageBox.Show("Windows Calculator Program was not found!", "Windows calculator (Calc.exe)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Calculator")
        End Try
    End Sub

End Class
