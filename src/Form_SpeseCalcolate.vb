''' <summary>
''' Elenco delle spese varie (SpeseCalcolate: descrizione e importo), modificabile nella griglia e
''' salvato con "Salva elenco". Aperto da un documento (DocAttivo) mostra "Aggiungi al documento",
''' che somma le spese spuntate e le mette come spesa aggiuntiva del documento proprietario
''' (descrizione, importo e imposta con l'aliquota della spesa), poi ne ricalcola i totali.
''' </summary>
Public Class Form_SpeseCalcolate

    Dim intIDDocAttivo As Integer
    Dim intTipoDocAttivo As Integer
    Dim dataDocAttivo As Date
    Dim dtSpese As DataTable

    ''' <summary>
    ''' Stores the ID, type and date of the calling document; call it before showing the form.
    ''' </summary>
    Public Sub DocAttivo(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer, ByVal dataDoc As Date)
        intIDDocAttivo = intIDDoc
        intTipoDocAttivo = intTipoDoc
        dataDocAttivo = dataDoc
    End Sub

    Private Sub Form_SpeseCalcolate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblInfo.Text = "Spuntare le spese da aggiungere; righe e importi si modificano nella griglia."
        dgElenco.ReadOnly = False
        dgElenco.AllowUserToAddRows = True
        dgElenco.AllowUserToDeleteRows = True
        Carica()
    End Sub

    Private Sub Carica()
        dtSpese = cl._DataSet("SELECT IDSpesaC, Descrizione, Importo FROM SpeseCalcolate ORDER BY Descrizione", "SpeseCalcolate").Tables(0)
        ' Scegli is a grid-only column moved to the first position. The save code writes only
        ' Descrizione and Importo, so ticks never reach the database.
        dtSpese.Columns.Add("Scegli", GetType(Boolean)).SetOrdinal(0)
        For Each r As DataRow In dtSpese.Rows
            r("Scegli") = False
        Next
        ' Without this, filling Scegli would mark every loaded row Modified, and "Salva elenco"
        ' would update them all.
        dtSpese.AcceptChanges()
        dgElenco.DataSource = dtSpese
        dgElenco.Columns("IDSpesaC").Visible = False
        dgElenco.Columns("Scegli").Width = 50
        dgElenco.Columns("Importo").DefaultCellStyle.Format = "N2"
        dgElenco.Columns("Importo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        dgElenco.EndEdit()
        For Each r As DataRow In dtSpese.Rows
            Select Case r.RowState
                Case DataRowState.Deleted
                    ' A deleted row exposes its values only in the Original version, so the key is
                    ' read from there.
                    cl._sql_comando("DELETE FROM SpeseCalcolate WHERE IDSpesaC = '" & CInt(r("IDSpesaC", DataRowVersion.Original)) & "'")
                Case DataRowState.Added, DataRowState.Modified
                    ' Added or edited rows with a blank description are skipped, so they are lost
                    ' when Carica reloads the list.
                    If Len2(Mod_SqlDataHelper.SafeText(r("Descrizione"))) = 0 Then Continue For
                    Dim par As New Dictionary(Of String, Object) From {{"@Descrizione", Mod_SqlDataHelper.SafeText(r("Descrizione")).Trim}, {"@Importo", Mod_SqlDataHelper.DbDecimal(r("Importo"))}}
                    If r.RowState = DataRowState.Added Then
                        cl._ExecuteNonQueryParam("INSERT INTO SpeseCalcolate ([Descrizione], [Importo]) VALUES (@Descrizione, @Importo)", par)
                    Else
                        par.Add("@IDSpesaC", CInt(r("IDSpesaC")))
                        cl._ExecuteNonQueryParam("UPDATE SpeseCalcolate SET [Descrizione] = @Descrizione, [Importo] = @Importo WHERE IDSpesaC = @IDSpesaC", par)
                    End If
            End Select
        Next
        ' Reloading picks up the keys assigned to inserted rows and clears all ticks and row
        ' states.
        Carica()
        MessageBoxAutoClose.Show("Elenco spese salvato.", "Spese Varie")
    End Sub

    Private Sub btnAggiungiInDoc_Click(sender As Object, e As EventArgs) Handles btnAggiungiInDoc.Click
        dgElenco.EndEdit()
        Dim descrizioni As New List(Of String)
        Dim decImporto As Decimal = 0
        For Each r As DataRow In dtSpese.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            ' Rows added in the grid have DBNull in Scegli, which this check treats as not ticked.
            If r("Scegli") IsNot DBNull.Value AndAlso CBool(r("Scegli")) Then
                descrizioni.Add(Mod_SqlDataHelper.SafeText(r("Descrizione")).Trim)
                decImporto += Mod_SqlDataHelper.DbDecimal(r("Importo"))
            End If
        Next
        If descrizioni.Count = 0 Then
            MessageBoxAutoClose.Show("Spuntare almeno una spesa.", "Attenzione")
            Exit Sub
        End If
        ' Late binding is used only to call CalcoloTotali. The form must have been shown with an
        ' Owner that has that method and the four text boxes, or the calls below fail.
        Dim frm As Object = Me.Owner
        ' The boxes are Friend members of the owner, which late binding does not reach: found by name.
        Dim casella = Function(nome As String) CType(Me.Owner.Controls.Find(nome, True)(0), TextBox)
        Dim decAliquota As Decimal = 0
        ' The rate already in the owner's box is kept. If it does not parse, it stays 0 and the
        ' tax is 0. For example, 50.00 at 22 gives a tax of 11.00.
        Decimal.TryParse(casella("txtAliqIvaSpesa").Text, decAliquota)
        ' Overwrites, rather than appends to, any expense already on the document.
        casella("txtSpesa").Text = String.Join(", ", descrizioni)
        casella("txtImportoSpese").Text = FormatNumber(decImporto, SQL_intNumDecTotDoc)
        casella("txtAliqIvaSpesa").Text = FormatNumber(decAliquota, 2)
        casella("txtImpostaSpesa").Text = FormatNumber(decImporto * decAliquota / 100, SQL_intNumDecTotDoc)
        frm.CalcoloTotali()
        Me.Close()
    End Sub

End Class
