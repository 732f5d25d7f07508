Option Explicit On 

Imports DAO
''' <summary>
''' Repairs and compacts a Jet database through DAO, keeping a .BAK copy and moving the original to
''' .OLD.
''' </summary>
Public Class DBRepair

    Friend DAOCN As DBEngine = New DBEngine
    Private mbApagarBak As Boolean = False
    Private mbShowMensApagarBak As Boolean = True
    Private msPastaBanco As String


    ' Set this Property to True to erase the BAK file.
    Public WriteOnly Property ApagarCopiaBak() As Boolean
        Set(ByVal value As Boolean)
            mbApagarBak = value
        End Set
    End Property

    ' Set this Property to false to prevent the show of the Message after a succesful repair.
    Public WriteOnly Property ApresentarMensagemApagarBak() As Boolean
        Set(ByVal value As Boolean)
            mbShowMensApagarBak = value
        End Set
    End Property

    Public WriteOnly Property PastaBancoDados() As String
        Set(ByVal value As String)
            msPastaBanco = value
        End Set
    End Property
    Public Sub New()
        msPastaBanco = m_Inicial.gsPastaBancoDados

    End Sub
    'This routine Creates a Copy of the File with .Bak extension, and also a File with .OLD extension
    'A new database is Created with the Original FileName, and the original is moved to the old extension
    Public Sub Repair(ByVal FileName As String, Optional ByVal Senha As String = "")
        Cursor.Current = Cursors.WaitCursor
        Dim pBAK As String
        Dim pOld As String
        Dim x As Integer
        Dim Options As Integer
        ' Names are upper-cased before the extension swap, e.g. "Dados.mdb" gives "DADOS.BAK" and
        ' "DADOS.OLD".
        pBAK = FileName.ToUpper
        pBAK = pBAK.Replace(".MDB", ".BAK")
        If pBAK = FileName.ToUpper Then pBAK &= ".BAK"
        pOld = FileName.ToUpper
        pOld = pOld.Replace(".MDB", ".OLD")
        If pOld = FileName.ToUpper Then pOld &= ".OLD"

        FileName = AddPath(msPastaBanco, FileName)
        pBAK = AddPath(msPastaBanco, pBAK)
        pOld = AddPath(msPastaBanco, pOld)
        Try
            ' Any previous .BAK is removed so the copy always reflects the current file.
            If System.IO.File.Exists(pBAK) Then
                System.IO.File.Delete(pBAK)
            End If

            System.IO.File.Copy(FileName, pBAK, True)
            ' RepairDatabase is only called when the engine version is below 3.6.
            If Single.Parse(DAOCN.Version, System.Globalization.CultureInfo.InvariantCulture) < 3.6 Then DAOCN.RepairDatabase(pBAK)

        Catch pError As Exception
            MessageBox.Show(pError.Message, "Error: " & Err.Number.ToString)
            ' If no .BAK could be made, the original is left in place untouched.
            Exit Sub
        End Try

        Try
            If System.IO.File.Exists(pOld) Then
                ' An earlier .OLD is renamed first so the move below does not collide with it.
                RenameDB.Renomear(pOld, "OLD")
            End If
            ' The original must leave its name so CompactDatabase can create the new file there. A
            ' failed move is ignored.
            System.IO.File.Move(FileName, pOld)
        Catch pError As Exception
            'Não terá problema se o arquio antigo da reparação já não existir.
        End Try

        If Senha.Trim.Length > 0 Then Senha = ";pwd=" & Senha

        Options = DatabaseTypeEnum.dbVersion40
        x = 0

        Do

            Try
                ' Compacts from the .BAK copy into the original file name.
                DAOCN.CompactDatabase(pBAK, FileName, ";LANGID=0x0409;CP=1252;COUNTRY=0", Options, Senha)
                Exit Do
            Catch ex As Exception
                ' Error 3301 gets exactly one retry in Jet 3.0 format; x stops a second retry.
                If Err.Number = 3301 And Options <> DatabaseTypeEnum.dbVersion30 And x = 0 Then
                    Options = DatabaseTypeEnum.dbVersion30
                    x += 1
                Else
                    'Restores the Original File if method fails and the Original File doesn't exists.
                    If System.IO.File.Exists(pOld) And Not System.IO.File.Exists(FileName) Then
                        Rename(pOld, FileName)
                    End If
                    If Err.Number = 3204 Then
                        MessageBox.Show(My.Resources.C07_MSG_NAO_POSSIVEL_REPARAR_COMPACTAR, "DataBase is open", MessageBoxButtons.OK)
                    Else
                        MessageBox.Show(ex.Message, "Error: " & Err.Number.ToString)
                    End If
                    Exit Sub
                End If
            End Try
        Loop

        Cursor.Current = Cursors.Default
        Try
            ' The .BAK is deleted only when ApagarCopiaBak was set. Otherwise it is kept and the
            ' success message shows unless disabled.
            If mbApagarBak Then
                System.IO.File.Delete(pBAK)
            Else
                If mbShowMensApagarBak Then
                    MessageBox.Show(My.Resources.C07_MSG_REPAIR_BEM_SUCEDIDA, My.Resources.C07_TIT_REPAIR_BEM_SUCEDIDA)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "DBRepair.Repair")
        End Try

    End Sub
    ''' <summary>
    ''' Opens the database exclusively. Returns True only if opening and changing the password
    ''' raised no error.
    ''' </summary>
    Public Function ChangePassword(ByVal Database As String, ByVal NewPassword As String, ByVal OldPassword As String) As Boolean
        On Error Resume Next
        Dim db As DAO.Database = DAOCN.OpenDatabase(Database, True, False, _
           ";pwd=" & OldPassword)
        If Err.Number = 0 Then
            db.NewPassword(OldPassword, NewPassword)
            db.Close()
        End If
        Return (Err.Number = 0)
    End Function

End Class
