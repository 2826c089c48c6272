Public Class GestionePrenotazioniMat_OLD


    ''' <summary>
    ''' Tab setup runs first and the grid query next. imposta_datagrid runs last because it
    ''' addresses grid columns 0 to 5 by position, and those must already exist.
    ''' </summary>
    Private Sub GestionePrenotazioniMat_OLD_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        tab_RegistroDDT_Load(sender, e)
        tab_Documenti_Load(sender, e)

        Call Carica_grid()

        imposta_datagrid()


    End Sub

    Private Sub Carica_grid()

        Dim qLocalString As String

        ' The TOP row count comes from miaOpzioneRicercaDoc and the filter from qLocalString_F10.
        ' The date label pads anncomp to four digits, so 987 becomes '0987 del ' followed by the
        ' formatted date.
        qLocalString = "select top " & miaOpzioneRicercaDoc & " IDDOC,speseincasso,arrotondamento, ROW_NUMBER() OVER (ORDER BY IDDOC) 
                         AS ID_PROGRESSIVO,
            IDDOC, NumeroDoc, AnnoDoc, REPLACE(STR(anncomp, 4),' ','0') + ' del ' + dbo.FormatoData(datadoc) AS dataDOC 
                                     , dbo.FormatoValuta4Dec(totdareinc,2) FROM DocumentiTestate " & qLocalString_F10 &
                       " ORDER BY IDDOC desc , NumeroDoc DESC,  REPLACE(STR(anncomp, 4),' ','0') DESC"
        Me.DG_Anagrafica1.DataSource = cl._DataSet(qLocalString, "DocumentiTestate").Tables(0)

    End Sub

    ''' <summary>
    ''' The grid needs at least six columns, or indexing Columns(5) throws. Of columns 1 to 4, only
    ''' column 4 is left visible.
    ''' </summary>
    Private Sub imposta_datagrid()

        Me.DG_Anagrafica1.Columns(1).HeaderText = "Progr."
        Me.DG_Anagrafica1.Columns(2).HeaderText = "Nr. Doc."
        Me.DG_Anagrafica1.Columns(3).HeaderText = "AnnoDoc"
        Me.DG_Anagrafica1.Columns(4).HeaderText = "Descrizione"
        Me.DG_Anagrafica1.Columns(5).HeaderText = "Dati"

        Me.DG_Anagrafica1.Columns(0).Width = 0
        Me.DG_Anagrafica1.Columns(1).Width = 60
        Me.DG_Anagrafica1.Columns(2).Width = 150
        Me.DG_Anagrafica1.Columns(3).Width = 250
        Me.DG_Anagrafica1.Columns(4).Width = 150


        Me.DG_Anagrafica1.Columns(1).Visible = False

        Me.DG_Anagrafica1.Columns(2).Visible = False
        Me.DG_Anagrafica1.Columns(3).Visible = False
        Me.DG_Anagrafica1.Columns(4).Visible = True

        ' Calls the SelectionChanged handler directly, so whatever it drives matches the current
        ' row as soon as the columns are set, without waiting for the user to select.
        DG_Anagrafica1_SelectionChanged(Me.DG_Anagrafica1, EventArgs.Empty)

    End Sub


End Class
