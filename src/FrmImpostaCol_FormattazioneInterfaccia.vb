Partial Public Class FrmImpostaCol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects dgElenco to start with no rows, because the first row is written at a fixed index 0.
    ''' i always holds the index of the next row to fill. Every block adds a row, fills it at index
    ''' i, then increments i, so the labels and vis_ keys stay paired even when optional rows are
    ''' skipped.
    ''' </summary>
    Sub ImpostaRighe_DocResoAFornitore()
        Dim i As Integer = 0
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
        dgElenco.Item("col_Abilita", 0).Value = _MostraColInDDTResoAFornitore("vis_CodArticolo")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Categoria"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_categoria")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Num. Colli"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_NumColli")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Aliq. IVA"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_AliquotaIVA")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 1"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_Sconto1")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 2"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_Sconto2")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 3"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_Sconto3")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Storico Prezzi"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_StoricoPrezzi")
        i += 1
        ' This row is added only when the cost-centre flag in TAB_PARAMETRI is set. When it is
        ' off, every later row shifts up by one. For example, "Tot. Imponibile" lands at index 8
        ' instead of 9.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", i).Value = "CentroDiCosto"
            dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_CentroDiCosto")
            i += 1
        End If
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imponibile"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_TotaleImponibile")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imposta"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_TotaleImposta")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Prezzo Acquisto"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_prezzoAcquisto")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Magazzino"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_Magazzino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Movimenta Magazzino"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_ScaricaMagazzino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Giacenza"
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_Giacenza")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Ubicazione Mag."
        dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_colUbicazioneMag")
        i += 1
        ' The commission, sizes-and-colours and lot rows sit inside this guard. When
        ' DisabilitaPerSmart is true, none of them appear, whatever their own flags are.
        If Not ModuloAttivaLicenza.DisabilitaPerSmart Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", i).Value = "% Provvig."
            dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_Provv")
            i += 1
            If ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Taglie e Colori"
                dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_TagliaColore")
                i += 1
            End If
            ' The four lot and serial rows are added or skipped as a group, so the index moves by
            ' 4 or by 0.
            If _GestLottiSeriali() = True Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Seriale\Lotto"
                dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_SerialeLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Scadenza Lotto"
                dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_DataScadLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Produzione Lotto"
                dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_DataProdLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco.Item("col_Abilita", i).Value = _MostraColInDDTResoAFornitore("vis_NomeFornitoreRif")
                i += 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses CurrentCell and CurrentRow instead of the event arguments to find the clicked cell.
    ''' Only a click in the checkbox column changes anything.
    ''' </summary>
    Private Sub dgElenco_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElenco.CellClick
        If e.RowIndex < 0 Then Exit Sub

        Dim ColIndex As Integer = dgElenco.CurrentCell.ColumnIndex

        Dim RigaSelezionata As Integer = dgElenco.CurrentRow.Index
        ' Looks up the column position of col_Abilita through the selected row, so the comparison
        ' below does not depend on where that column sits in the grid.
        Dim LblNomeTabellaRigaSelezionata As Integer = dgElenco.Rows(RigaSelezionata).Cells("col_Abilita").ColumnIndex
        Dim rigadgv As DataGridViewRow = dgElenco.Rows(RigaSelezionata)

        If ColIndex = LblNomeTabellaRigaSelezionata Then
            Dim flg As Boolean
            ' Value is an Object compared loosely with a Boolean. An unset value converts to
            ' False, so the first click on an empty checkbox turns it on.
            If dgElenco.Item("col_Abilita", RigaSelezionata).Value = False Then
                dgElenco.Item("col_Abilita", RigaSelezionata).Value = True
                flg = True
            Else
                dgElenco.Item("col_Abilita", RigaSelezionata).Value = False
                flg = False
            End If
            ' The text passed to the configuration update is the visible label, such as "Codice
            ' Art.", not the vis_ key used to read the setting.
            Dim vis_NomeColonna = CType(dgElenco.Item("col_NomeColonna", RigaSelezionata).Value, String)
            AggiornaFileCOnfigurazione(flg, vis_NomeColonna)

        End If

    End Sub

End Class
