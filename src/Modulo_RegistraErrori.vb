Option Strict On

''' <summary>
''' Writes each error message to its own text file in a CartellaErrori folder under the application
''' directory. The file carries the date, the time and the till identifier as a header.
''' </summary>
Module Modulo_RegistraErrori

    Public Sub VerificaEsistDirectoryRegErrori()


        ' RegistraFileErrore_ calls this first, so the folder exists before the StreamWriter opens
        ' a file in it.
        If Not (System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\" & "CartellaErrori")) Then
            System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\" & "CartellaErrori")
        End If


    End Sub
    Public Sub RegistraFileErrore_(strMsgErr As String)
        Dim dteDataOdierna As Date

        VerificaEsistDirectoryRegErrori()
        Dim PercorsoFile As String = My.Application.Info.DirectoryPath & "\" & "CartellaErrori"
        Dim strData As String
        dteDataOdierna = Now()
        ' The current date-time text follows the active culture; "/" and ":" are replaced with "-"
        ' so the text can serve as a file name.
        strData = Replace(dteDataOdierna.ToString, "/", "-")
        Dim strDataFile As String = Replace(strData, ":", "-")
        ' Hour, minute and second are not zero-padded, so 9:05:03 is written as "9:5:3".
        Dim strOra As String = dteDataOdierna.Hour.ToString() & ":" & dteDataOdierna.Minute.ToString() & ":" & dteDataOdierna.Second.ToString()
        Dim strTmp As String = Replace(strOra, ":", "-")

        Dim strIdentificativoCassa As String = Trim(Mod_CreaFileConfig._IdentificativoCASSA)
        Dim PercFine As String
        PercFine = "\Errore_" & strDataFile & ".TXT"
        Dim intProg As Integer = 1
        Do While System.IO.File.Exists(PercorsoFile & PercFine)
            PercFine = "\Errore_" & strDataFile & "_" & intProg.ToString() & ".TXT"
            intProg += 1
        Loop

        ' The loop above gives a name no file has yet, so the StreamWriter always creates a new file.
        Dim cm As New System.IO.StreamWriter(PercorsoFile & PercFine)
        ' Turns "-" back into "/" so the header shows the date in readable form.
        cm.WriteLine("ERRORE REGISTRATO IL : " & Replace(strData, "-", "/"))
        cm.WriteLine("ALLE ORE : " & strOra)
        cm.WriteLine("CASSA : " & strIdentificativoCassa)

        cm.WriteLine("------------------------------------------------------------")

        cm.WriteLine(strMsgErr)
        cm.WriteLine("FINE---------------------------------------------------------")


        cm.Close()
    End Sub

End Module
