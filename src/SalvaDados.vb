Imports System.Data.OleDb

Public Class SalvaDados

  ''' <summary>
  ''' Salva um DataTable
  ''' </summary>
  ''' <param name="oCnOleDb">Objeto Connection</param>
  ''' <param name="oDataTable">DataTable a ser salvo</param>
  ''' <param name="NomeTabela">Nome da tabela onde gravar</param>
  ''' <param name="bHasChanges">Se trouxer uma array bHasChanges(0..2) do tipo Boolean, pode-se ver se foram inseridas, modificadas ou deletadas linhas da tabela</param>
  ''' <param name="oPrimaryKey">Nome do(s) campo(s) que compõe(m) a Primary Key quando ela é formada por mais de um campo</param>
  Public Shared Sub SalvaDataTable(ByRef oCnOleDb As OleDbConnection, _
                                   ByRef oDataTable As DataTable, _
                                   ByVal NomeTabela As String, _
                                   Optional ByRef bHasChanges() As Boolean = Nothing, _
                                   Optional ByVal oPrimaryKey() As Object = Nothing, _
                                   Optional ByVal oPrmKeyAux() As Object = Nothing)

    ReDim bHasChanges(2)

    Dim oCmdDa As OleDbDataAdapter = New OleDbDataAdapter

    Try

      If SalvaDados.DataTableHasChanges(oDataTable, DataRowState.Added) Then
        Dim dtAux As DataTable = oDataTable.GetChanges(DataRowState.Added)

        oCmdDa.InsertCommand = GeraComandoOleDB.ComandBuilder(oCnOleDb, dtAux, NomeTabela, 0, oPrimaryKey, oPrmKeyAux)

        oCmdDa.Update(dtAux)
        dtAux.Dispose()
        bHasChanges(0) = True
      End If

      If SalvaDados.DataTableHasChanges(oDataTable, DataRowState.Modified) Then
        Dim dtAux As DataTable = oDataTable.GetChanges(DataRowState.Modified)

        oCmdDa.UpdateCommand = GeraComandoOleDB.ComandBuilder(oCnOleDb, dtAux, NomeTabela, 1, oPrimaryKey, oPrmKeyAux)

        oCmdDa.Update(dtAux)
        dtAux.Dispose()
        bHasChanges(1) = True
      End If

      If SalvaDados.DataTableHasChanges(oDataTable, DataRowState.Deleted) Then
        Dim dtAux As DataTable = oDataTable.GetChanges(DataRowState.Deleted)

        oCmdDa.DeleteCommand = GeraComandoOleDB.ComandBuilder(oCnOleDb, dtAux, NomeTabela, 2, oPrimaryKey, oPrmKeyAux)

        oCmdDa.Update(dtAux)
        dtAux.Dispose()
        bHasChanges(2) = True
      End If

      oDataTable.AcceptChanges()

    Catch ex As Exception
      MessageBox.Show(ex.Message, "SalvaDados.SalvaDataTable: " & NomeTabela)
      Throw
    Finally
      oCmdDa.Dispose()
    End Try

  End Sub

  ''' <param name="oDataTable">DataTable a ser consultado</param>
  ''' <param name="iDataRowState">Constantes DataRowState. São elas: Added, Deleted, Modified, Unchanged</param>
  Public Shared Function DataTableHasChanges(ByVal oDataTable As DataTable, Optional ByVal iDataRowState As DataRowState = Nothing) As Boolean

    Dim bRet As Boolean = False

    Try
      For Each dr As DataRow In oDataTable.Rows
        If iDataRowState = Nothing Then
          If dr.RowState = System.Data.DataRowState.Unchanged Then Continue For
          bRet = True
          Exit For
        End If

        If dr.RowState = iDataRowState Then
          bRet = True
          Exit For
        End If
      Next

    Finally

    End Try

    Return bRet

  End Function

  ''' <summary>
  ''' Salva o dataset
  ''' </summary>
  ''' <param name="oCnOleDb">Conexão do OleDb</param>
  ''' <param name="oDataSet">Dataset a ser salvo</param>
  ''' <param name="NomeTabela">Nome da tabela a ser gravada</param>
  ''' <param name="bHasChanges">Se trouxer uma array bHasChanges(0..2) do tipo Boolean, pode-se ver se foram inseridas, modificadas ou deletadas linhas da tabela</param>
  ''' <param name="oPrimaryKey">Nome do(s) campo(s) que compõe(m) a Primary Key quando ela é formada por mais de um campo</param>
  Public Shared Sub SalvaDataSet(ByRef oCnOleDb As OleDbConnection, _
                                 ByRef oDataSet As DataSet, _
                                     ByVal NomeTabela As String, _
                                     Optional ByRef bHasChanges() As Boolean = Nothing, _
                                     Optional ByVal oPrimaryKey() As Object = Nothing, _
                                     Optional ByVal oPrmKeyAux() As Object = Nothing)

    ReDim bHasChanges(2)

    Dim oCmdDa As OleDbDataAdapter = New OleDbDataAdapter

    If oDataSet.HasChanges(DataRowState.Added) Then
      Dim oNewDs As DataSet = New DataSet
      oNewDs = oDataSet.GetChanges(DataRowState.Added)

      oCmdDa.InsertCommand = GeraComandoOleDB.ComandBuilder(oCnOleDb, oNewDs.Tables(0), NomeTabela, 0, oPrimaryKey, oPrmKeyAux)

      oCmdDa.Update(oNewDs)
      oNewDs.Dispose()
      bHasChanges(0) = True
    End If

    If oDataSet.HasChanges(DataRowState.Modified) Then
      Dim oModifiedDs As DataSet = New DataSet
      oModifiedDs = oDataSet.GetChanges(DataRowState.Modified)

      oCmdDa.UpdateCommand = GeraComandoOleDB.ComandBuilder(oCnOleDb, _
                                                            oModifiedDs.Tables(0), _
                                                            NomeTabela, _
                                                            1, _
                                                            oPrimaryKey, _
                                                            oPrmKeyAux)

      oCmdDa.Update(oModifiedDs)

      If oPrmKeyAux IsNot Nothing Then
        If oModifiedDs.Tables(0).Columns.Item(0).ColumnName.Equals("pkAux") OrElse _
           oModifiedDs.Tables(0).Columns.Item(1).ColumnName.Equals("pkAux") Then
          AtualizaChavePrimariaAuxiliar(oModifiedDs.Tables(0), oDataSet.Tables(0), oPrmKeyAux, oPrimaryKey)
        End If
      End If

      oModifiedDs.Dispose()
      bHasChanges(1) = True
    End If

    If oDataSet.HasChanges(DataRowState.Deleted) Then
      Dim oDeletedDs As DataSet = New DataSet
      oDeletedDs = oDataSet.GetChanges(DataRowState.Deleted)

      oCmdDa.DeleteCommand = GeraComandoOleDB.ComandBuilder(oCnOleDb, oDeletedDs.Tables(0), NomeTabela, 2, oPrimaryKey, oPrmKeyAux)

      oCmdDa.Update(oDeletedDs)
      oDeletedDs.Dispose()
      bHasChanges(2) = True
    End If

    oDataSet.AcceptChanges()

    oCmdDa.Dispose()

  End Sub

  ''' <summary>
  ''' Atualiza a chave primária auxiliar
  ''' </summary>
  ''' <param name="dtModified">tabela contendo as alterações relativas a "dtOriginal"</param>
  ''' <param name="dtOriginal">Tabela original ao "dtModified". Recebe as alterações gravadas em "dtModified"</param>
  ''' <param name="oPrmKeyAux">Objeto representando o(s) nome(s) do(s) campo(s), ou sequência numérica do campo a ser ajustado nas tabelas cuja chave primária é composta de mais de um campo</param>
  ''' <param name="oPrimaryKey">Objeto representando o(s) nome(s) do campo, ou sequência numérica, que representa a chave primária da tabela</param>
  Private Shared Sub AtualizaChavePrimariaAuxiliar(ByVal dtModified As DataTable, _
                                                   ByRef dtOriginal As DataTable, _
                                                   ByVal oPrmKeyAux() As Object, _
                                                   Optional ByVal oPrimaryKey() As Object = Nothing, _
                                                   Optional ByRef iQuantPKAlt As Integer = 0)

    Dim oColumPkAuxOrig As DataColumn
    Dim oColumPkAuxModf As DataColumn

    Dim i As Integer = 0

    If oPrimaryKey Is Nothing Then

      For Each pk As DataColumn In dtOriginal.PrimaryKey
        ReDim Preserve oPrimaryKey(i)
        oPrimaryKey(i) = pk.ColumnName
        i += 1
      Next

    End If

    i = 0
    iQuantPKAlt = 0

    For Each pk As Object In oPrimaryKey
      Try

        Dim drOrig As DataRow = Nothing

        For Each dr As DataRow In dtModified.Rows

          '---------------------------------------------------------------------
          '1. Confirmar se as colunas contendo o nome ou sequência das colunas
          ' foram informadas corretamente. Essas colunas terão seu conteúdo 
          ' copiado para as respectivas colunas ao inserir/alterar as linhas
          '---------------------------------------------------------------------
          If i < oPrmKeyAux.Length Then

            If IsNumeric(oPrmKeyAux(i)) Then
              oColumPkAuxOrig = dtModified.Columns.Item(Convert.ToInt32(oPrmKeyAux(i)))
            Else
              oColumPkAuxOrig = dtModified.Columns.Item(oPrmKeyAux(i).ToString)
            End If

            '------------------------------------------------------
            '2. Obtendo o nome da coluna que representa a chave 
            ' primária da tabela
            '------------------------------------------------------

            If IsNumeric(pk) Then
              oColumPkAuxModf = dtModified.Columns.Item(Convert.ToInt32(pk))
            Else
              oColumPkAuxModf = dtModified.Columns.Item(pk.ToString)
            End If

            '----------------------------------------------------
            '3. Se a primary key auxiliar for nula
            ' ou se houver mudança de conteúdo, então realizar 
            ' a alteração
            '----------------------------------------------------
            If IsDBNull(dr.Item(oColumPkAuxOrig)) OrElse Not (dr.Item(oColumPkAuxModf).Equals(dr.Item(oColumPkAuxOrig))) Then

              '************************************************************
              '4. Achando a linha cuja chave primária auxiliar se encontra 
              ' defasada
              '************************************************************
              drOrig = dtOriginal.Rows.Find(dr.Item(oColumPkAuxModf))

              '-------------------------------------
              '5. Alterando o valor da chave 
              ' primária auxiliar
              '-------------------------------------
              If drOrig IsNot Nothing Then

                If IsNumeric(oPrmKeyAux(i)) Then
                  oColumPkAuxOrig = dtOriginal.Columns.Item(Convert.ToInt32(oPrmKeyAux(i)))
                Else
                  oColumPkAuxOrig = dtOriginal.Columns.Item(oPrmKeyAux(i).ToString)
                End If
                '-----------------------------------------------------------------------
                '6. Cópia do valor da chave primária atualizado
                '-----------------------------------------------------------------------
                drOrig.Item(oColumPkAuxOrig) = dr.Item(oColumPkAuxModf)
                iQuantPKAlt += 1

              End If

            End If

          End If

        Next

        i += 1

      Catch ex As Exception
        Throw
      End Try

    Next

  End Sub

End Class
