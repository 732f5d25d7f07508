Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Private maDimensaoForm() As Integer = {50, 50, 600, 850}
    Private bHouveAltMenuTool As Boolean = False
    Private bHouveAltMenuIdioma As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skip when called from the finalizer or when the designer created no components;
            ' managed objects must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms

End Class
