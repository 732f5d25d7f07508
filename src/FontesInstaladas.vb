' Fills a ComboBox with the installed font families that match a fixed list of names, starting
' from an emptied list.
Imports System.Drawing.FontFamily
Imports System.Drawing.Text

Public Class FontesInstaladas

   Const kFontePadrao As String = "Courier New"

   Public Shared Sub CarregaFontes(ByRef comboBox1 As ComboBox)
      comboBox1.Items.Clear()
      Try
         Dim objInstalledFonts As InstalledFontCollection
         objInstalledFonts = New InstalledFontCollection
         Using objInstalledFonts

         For Each FontFamily As System.Drawing.FontFamily In objInstalledFonts.Families
            ' Courier New skips the chain and is added. In the chain, the listed names reach the
            ' Add through empty branches, Terminal passes because the last test is negated, and
            ' any other family is skipped.
            If Not FontFamily.Name.Equals(kFontePadrao) Then
               If FontFamily.Name.Equals(kFontePadrao) Then
               ElseIf FontFamily.Name.Equals("Lucida Console") Then
               ElseIf FontFamily.Name.Equals("Courier") Then
               ElseIf FontFamily.Name.Equals("Crystal") Then
               ElseIf FontFamily.Name.Equals("Fixedsys") Then
               ElseIf FontFamily.Name.Equals("Monaco") Then
               ElseIf FontFamily.Name.Equals("Hiperfont") Then
               ElseIf Not FontFamily.Name.Equals("Terminal") Then
                  Continue For
               End If
            End If
            comboBox1.Items.Add(FontFamily.Name)
         Next
         End Using

      Catch ex As System.Exception
         ' If enumeration throws, the list falls back to holding only Courier New.
         comboBox1.Items.Add(kFontePadrao)
      End Try

   End Sub
End Class
