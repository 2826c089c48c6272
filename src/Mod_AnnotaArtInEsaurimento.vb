Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Keeps a text list of articles to reorder inside a CartellaArticoliDaOrdinare folder under a
''' folder set in the configuration. After confirmation, RegAnnotaArticoloInEseurimento creates the
''' file with a header if it is missing, then appends the article. The module field strPercorsoFile
''' is set by that method, so deleting or renaming the file works only on the folder it last used.
''' </summary>
Module Mod_AnnotaArtInEsaurimento

    ''' <summary>
    ''' Holds the configured folder until the subfolder name is appended in
    ''' RegAnnotaArticoloInEseurimento. It is Nothing before that method first runs, and VB
    ''' concatenation then treats it as an empty string.
    ''' </summary>
    Dim strPercorsoFile As String
    Dim strNomeFileTXT As String = "\ArticoliDaOrdinare.txt"

    Public Sub VerificaEsistCartellaArticoliDaOrdinare()

        Dim strPercorso As String = strPercorsoFile

        If Not (System.IO.Directory.Exists(strPercorso & "\" & "CartellaArticoliDaOrdinare")) Then
            System.IO.Directory.CreateDirectory(strPercorso & "\" & "CartellaArticoliDaOrdinare")
        End If


    End Sub

    ''' <summary>
    ''' Answering No to the confirmation, or having no configured path, ends the method without
    ''' touching any file.
    ''' </summary>
    Public Sub RegAnnotaArticoloInEseurimento(strDescrArticolo As String, valQtaDisponibile As Single)

        Dim strRisposta As DialogResult


        strRisposta = MessageBox.Show("L'articolo selezionato " & vbNewLine &
                                      strDescrArticolo & vbNewLine & "verrà inserito nel file di testo: ArticoliDaOrdinare.txt" & vbNewLine &
                                      "Confermi l'operazione?",
                                      My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If strRisposta = DialogResult.No Then
            Exit Sub
        End If

        If Mod_CreaFileConfig._PathFileRegNoteArtDaOrdinare Is Nothing Or VerificaLunghezzaNulla.Len2(Mod_CreaFileConfig._PathFileRegNoteArtDaOrdinare) = 0 Then
            MessageBox.Show("impostare percorso salvataggio file Articoli da ordinare nel file xml")
            Exit Sub

        End If


        ' Reset from the configuration on every call, so the subfolder suffix added below is never
        ' appended twice.
        strPercorsoFile = Mod_CreaFileConfig._PathFileRegNoteArtDaOrdinare


        ' Runs while the field still holds the parent folder, because it appends the subfolder
        ' name itself.
        VerificaEsistCartellaArticoliDaOrdinare()


        strPercorsoFile = strPercorsoFile & "\CartellaArticoliDaOrdinare"

        If VerificaEsistenzaFileTXT(strPercorsoFile) = True Then
            ScriviNelFileArticoliDaOrdinare(strDescrArticolo, valQtaDisponibile, strPercorsoFile)

        Else

            ' The header file is created only when the file is missing, because the StreamWriter
            ' constructor would overwrite an existing list.
            CreaFileTXTNotaArtEsaurito(strPercorsoFile)
            ScriviNelFileArticoliDaOrdinare(strDescrArticolo, valQtaDisponibile, strPercorsoFile)
        End If


    End Sub

    Public Sub ScriviNelFileArticoliDaOrdinare(strDescrizArt As String, valQtaDisp As Single, strPercorsoFile As String)
        ' AppendText creates the file if needed and adds each entry after the existing ones.
        Dim sw As StreamWriter = File.AppendText(strPercorsoFile & strNomeFileTXT)

        sw.WriteLine("Descrizione Articolo :" & strDescrizArt)
        sw.WriteLine("Qtà Disponibile      :" & valQtaDisp)

        sw.WriteLine("-------------------------------------------------------------------")
        sw.Close()

    End Sub

    Public Function VerificaEsistenzaFileTXT(strPathCartella As String) As Boolean
        Dim bitEsito As Boolean
        If System.IO.File.Exists(strPathCartella & strNomeFileTXT) Then
            bitEsito = True
        Else
            bitEsito = False
        End If
        VerificaEsistenzaFileTXT = bitEsito
    End Function

    Sub CreaFileTXTNotaArtEsaurito(strPercorsoFile As String)


        Dim strData As String


        Dim dteDataOdierna As Date


        dteDataOdierna = Now()
        strData = Replace(dteDataOdierna.ToString, "/", "-")

        Dim strTmp As String = Replace(strData, ":", "-")

        Dim strOra As String = dteDataOdierna.Hour.ToString() & ":" & dteDataOdierna.Minute.ToString() & ":" & dteDataOdierna.Second.ToString()
        Dim strTmp2 As String = Replace(strOra, ":", "-")

        ' Opening with this constructor replaces any existing file, so a fresh list starts with
        ' only the title, the creation date and the time.
        Dim cm As New System.IO.StreamWriter(strPercorsoFile & strNomeFileTXT)
        cm.WriteLine("ARTICOLI DA ORDINARE")


        cm.WriteLine("DATA CREAZIONE FILE : " & Replace(strData, "-", "/"))
        cm.WriteLine("ORE : " & strOra)

        cm.WriteLine("____________________________________________________________________")
        cm.Close()


    End Sub

    Public Sub EliminaFile_NotaArticoloInEsaurimento(strNomeFiledaEliminare As String)

        ' No separator is inserted between the folder and the given name, and ".txt" is always
        ' added to the name.
        If System.IO.File.Exists(strPercorsoFile & strNomeFiledaEliminare & ".txt") Then
            My.Computer.FileSystem.DeleteFile(strPercorsoFile & strNomeFiledaEliminare & ".txt")

        End If

    End Sub
    Public Sub RinominaFile_notaArticoloInEsaurimento(strNuovoNome As String)
        'Il file in questione viene utillizzato come file di MemoRaggruppamento

        If System.IO.File.Exists(strPercorsoFile & strNomeFileTXT) Then
            Dim strPercFile As String = strPercorsoFile & strNomeFileTXT

            ' RenameFile takes only the new file name, so the file stays in the same folder. The
            ' next annotation will then create a new ArticoliDaOrdinare.txt with its header.
            My.Computer.FileSystem.RenameFile(strPercFile, strNuovoNome & ".txt")


        End If

    End Sub

    Public Sub ImpostaPercorsoCartella()
        Dim strCartellaSalvataggio As String
        Dim fsd = New FolderBrowserDialog

        fsd.Description = "Cartella in cui salvare il file 'ArticoliDaOrdinare.txt' : "

        If fsd.ShowDialog() = DialogResult.OK Then
            strCartellaSalvataggio = fsd.SelectedPath
            ' Only an OK choice updates the configuration. It stores the parent folder, and the
            ' CartellaArticoliDaOrdinare subfolder is added when an article is annotated.
            Mod_CreaFileConfig._AggiornaPathFileRegNoteArtDaOrdinare(strCartellaSalvataggio)
        End If

    End Sub
End Module
