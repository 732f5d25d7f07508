' Switches the current thread's formatting and UI cultures, re-applies localized resources to menu
' and toolbar items, and reads back the active culture names. AtribuiCorrenteIdioma has to run
' before the ChangeLanguage routines, because ComponentResourceManager chooses resources by the
' thread's current UI culture. Every setter swallows its exceptions, so a bad culture name leaves
' the previous cultures in place. An error while applying resources silently stops the remaining
' items.
Imports System.Globalization
Imports System.ComponentModel
Imports System.Threading

Public Class Cultura

#Region "Path da variável Global"

    ''' <summary>
    ''' idioma is a culture name such as "pt-BR". An unknown name makes the CultureInfo constructor
    ''' throw, and the empty catch leaves both cultures unchanged.
    ''' </summary>
    Public Shared Sub AtribuiCorrenteIdioma(ByVal idioma As String)
        Try
            Dim oCultureInfo As New CultureInfo(idioma)
            ' A neutral culture such as "pt" changes only the UI language and keeps the existing
            ' formatting culture.
            If Not oCultureInfo.IsNeutralCulture Then
                Thread.CurrentThread.CurrentCulture = oCultureInfo
            End If
            Thread.CurrentThread.CurrentUICulture = oCultureInfo
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Muda conteúdo do menu de acordo com o cultura ativa no momento.
    ''' </summary>
    ''' <param name="oMenuStrip"></param>
    ''' <remarks></remarks>
    Public Shared Sub ChangeLanguageMenu(ByVal tipo As Type, ByRef oMenuStrip As MenuStrip)
        Try
            'ComponentResourceManager contém os dados do recurso correspondente.
            Dim resources As ComponentResourceManager = New ComponentResourceManager(tipo)
            ' Covers four levels: top menu items plus three nested levels of DropDownItems. Deeper
            ' items keep their current text. Separators and other non-menu items are skipped
            ' together with anything beneath them.
            For Each oitem As ToolStripItem In oMenuStrip.Items
                If TypeOf oitem Is ToolStripMenuItem Then
                    ' The item's Name is the resource key prefix, so an item whose name has no
                    ' entries in the resource file stays as it is.
                    resources.ApplyResources(oitem, oitem.Name)
                    For Each ssitem As ToolStripItem In CType(oitem, ToolStripMenuItem).DropDownItems
                        If TypeOf ssitem Is ToolStripMenuItem Then
                            resources.ApplyResources(ssitem, ssitem.Name)
                            For Each sssitem As ToolStripItem In CType(ssitem, ToolStripMenuItem).DropDownItems
                                If TypeOf sssitem Is ToolStripMenuItem Then
                                    resources.ApplyResources(sssitem, sssitem.Name)
                                    For Each ssssitem As ToolStripItem In CType(sssitem, ToolStripMenuItem).DropDownItems
                                        If TypeOf ssssitem Is ToolStripMenuItem Then
                                            resources.ApplyResources(ssssitem, ssssitem.Name)
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Muda conteúdo do ToolStripButton de acordo com o cultura ativa no momento.
    ''' </summary>
    ''' <param name="oToolStrip"></param>
    ''' <remarks></remarks>
    Public Shared Sub ChangeLanguageToolStripButton(ByVal tipo As Type, ByRef oToolStrip As ToolStrip)
        Try
            'ComponentResourceManager contém os dados do recurso correspondente.
            Dim resources As ComponentResourceManager = New ComponentResourceManager(tipo)
            For Each oitem As ToolStripItem In oToolStrip.Items
                ' Only plain ToolStripButton items are localized. Drop-down buttons, labels and
                ' separators on the same strip are skipped.
                If TypeOf oitem Is ToolStripButton Then
                    resources.ApplyResources(oitem, oitem.Name)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Obtém cultura de interface ativa no momento.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetCurrentUICulture() As String
        ' Returns the full culture name, for example "pt-BR", as set by AtribuiCorrenteIdioma.
        Dim cultura As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Return cultura.Name.Trim
    End Function

    ''' <summary>
    ''' Obtém cultura ativa no momento.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetCurrentCulture() As String
        ' This is the formatting culture, which can differ from the UI culture after a neutral
        ' culture was assigned.
        Dim cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
        Return cultura.Name.Trim
    End Function

    ''' <summary>
    ''' Returns only the language code, for example "pt" for "pt-BR".
    ''' </summary>
    Public Shared Function GetTwoLetterCurrentUICulture() As String
        Dim cultura As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Return cultura.TwoLetterISOLanguageName.Trim
    End Function

#End Region

End Class
