Imports System.Globalization

''' <summary>
''' Conversioni tolleranti dei valori letti da database, griglie e campi di testo (Nothing e DBNull
''' non danno errore), valori da passare ai parametri SQL e filtri per date.
''' </summary>
Module Mod_SqlDataHelper

    ' Formati con cui il programma scrive le date nei campi e nelle descrizioni.
    Private ReadOnly FormatiDataItaliani As String() = {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "d/M/yyyy H:mm:ss", "dd/MM/yyyy HH:mm", "dd/MM/yy", "dd-MM-yyyy", "dd.MM.yyyy"}

    Private Function Vuoto(ByVal valore As Object) As Boolean
        Return valore Is Nothing OrElse TypeOf valore Is DBNull
    End Function

    ' *************************************************************
    '        V A L O R I   S E M P L I C I
    ' *************************************************************

    ''' <summary>Testo del valore; Nothing e DBNull danno "".</summary>
    Public Function SafeText(ByVal valore As Object) As String
        If Vuoto(valore) Then Return ""
        Return Convert.ToString(valore)
    End Function

    ''' <summary>
    ''' Valore decimale: i numeri sono convertiti, il testo è letto con la cultura corrente
    ''' ("1.234,56" in italiano); Nothing, DBNull, testo vuoto o non numerico danno 0.
    ''' </summary>
    Public Function DbDecimal(ByVal valore As Object) As Decimal
        If Vuoto(valore) Then Return 0D
        If TypeOf valore Is String Then
            Dim risultato As Decimal
            If Decimal.TryParse(CStr(valore).Trim(), NumberStyles.Any, CultureInfo.CurrentCulture, risultato) Then Return risultato
            Return 0D
        End If
        Try
            Return Convert.ToDecimal(valore, CultureInfo.CurrentCulture)
        Catch ex As Exception
            Return 0D
        End Try
    End Function

    ''' <summary>Valore intero (arrotondato come CInt); vuoto o non valido dà 0.</summary>
    Public Function DbInteger(ByVal valore As Object) As Integer
        Try
            Return CInt(DbDecimal(valore))
        Catch ex As OverflowException
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Valore Boolean: Nothing, DBNull e testo vuoto danno False; "True"/"False" e i numeri
    ''' (diverso da 0 = True) sono convertiti.
    ''' </summary>
    Public Function DbBoolean(ByVal valore As Object) As Boolean
        If Vuoto(valore) Then Return False
        If TypeOf valore Is Boolean Then Return CBool(valore)
        Dim testo As String = Convert.ToString(valore, CultureInfo.InvariantCulture).Trim()
        Dim esito As Boolean
        If Boolean.TryParse(testo, esito) Then Return esito
        Return DbDecimal(valore) <> 0D
    End Function

    ''' <summary>Testo da passare a un parametro SQL: vuoto o di soli spazi diventa DBNull.</summary>
    Public Function DbStringOrNull(ByVal testo As String) As Object
        If VerificaLunghezzaNulla.Len2(testo) = 0 Then Return DBNull.Value
        Return testo
    End Function

    ' *************************************************************
    '        D A T E
    ' *************************************************************

    ''' <summary>
    ''' Data del valore, o Nothing se manca: Nothing, DBNull, testo vuoto o non valido (anche una
    ''' maschera "  /  /") e Date.MinValue danno Nothing. Il testo è letto prima come data
    ''' italiana (gg/mm/aaaa), poi con la cultura corrente, poi in formato ISO.
    ''' </summary>
    Public Function ToNullableDate(ByVal valore As Object) As Date?
        If Vuoto(valore) Then Return Nothing
        Dim data As Date
        If TypeOf valore Is Date Then
            data = CDate(valore)
        ElseIf TypeOf valore Is String Then
            Dim testo As String = CStr(valore).Trim()
            If testo.Length = 0 Then Return Nothing
            If Not Date.TryParseExact(testo, FormatiDataItaliani, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, data) AndAlso
               Not Date.TryParse(testo, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, data) AndAlso
               Not Date.TryParse(testo, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, data) Then
                Return Nothing
            End If
        Else
            Try
                data = Convert.ToDateTime(valore, CultureInfo.CurrentCulture)
            Catch ex As Exception
                Return Nothing
            End Try
        End If
        If data = Date.MinValue Then Return Nothing
        Return data
    End Function

    ''' <summary>Data per un parametro SQL o una cella: la data, o DBNull se manca.</summary>
    Public Function DbDateValue(ByVal valore As Object) As Object
        Dim data As Date? = ToNullableDate(valore)
        If data.HasValue Then Return data.Value
        Return DBNull.Value
    End Function

    ''' <summary>Come DbDateValue: la data, o DBNull se manca.</summary>
    Public Function DbDateOrNull(ByVal valore As Object) As Object
        Return DbDateValue(valore)
    End Function

    ''' <summary>Data obbligatoria: se manca o non è valida solleva un errore che nomina il dato.</summary>
    Public Function DataObbligatoria(ByVal valore As Object, ByVal descrizioneDato As String) As Date
        Dim data As Date? = ToNullableDate(valore)
        If Not data.HasValue Then
            Throw New InvalidOperationException("Data mancante o non valida: " & descrizioneDato)
        End If
        Return data.Value
    End Function

    ''' <summary>Data come testo per descrizioni e campi (gg/mm/aaaa); "" se manca.</summary>
    Public Function DataPerDescrizione(ByVal valore As Object) As String
        Dim data As Date? = ToNullableDate(valore)
        If Not data.HasValue Then Return ""
        Return data.Value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Data come testo ISO 8601 per i metodi del servizio web; Nothing se manca.</summary>
    Public Function DataPerServizioWeb(ByVal valore As Object) As String
        Dim data As Date? = ToNullableDate(valore)
        If Not data.HasValue Then Return Nothing
        Return data.Value.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Data di un DateTimePicker (solo giorno); Nothing se il picker ha la casella non spuntata.</summary>
    Public Function DataDaDateTimePicker(ByVal picker As DateTimePicker) As Date?
        If picker Is Nothing Then Return Nothing
        If picker.ShowCheckBox AndAlso Not picker.Checked Then Return Nothing
        Return picker.Value.Date
    End Function

    ''' <summary>
    ''' Imposta un DateTimePicker senza errori di intervallo: la data è riportata entro
    ''' MinDate..MaxDate; se manca si usa oggi (e la casella, se c'è, resta non spuntata).
    ''' </summary>
    Public Sub ImpostaDateTimePickerSicura(ByVal picker As DateTimePicker, ByVal valore As Object)
        Dim data As Date? = ToNullableDate(valore)
        Dim nuova As Date = If(data.HasValue, data.Value, Date.Today)
        If nuova < picker.MinDate Then nuova = picker.MinDate
        If nuova > picker.MaxDate Then nuova = picker.MaxDate
        picker.Value = nuova
        If picker.ShowCheckBox Then picker.Checked = data.HasValue
    End Sub

    ''' <summary>True se il campo data (di solito una MaskedTextBox) non contiene cifre né lettere.</summary>
    Public Function MaskedDateIsEmpty(ByVal campo As Control) As Boolean
        If campo Is Nothing Then Return True
        For Each c As Char In campo.Text
            If Char.IsLetterOrDigit(c) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Scrive la data (gg/mm/aaaa) in un campo di testo o maschera; se manca lo svuota.</summary>
    Public Sub ImpostaMaskedDateSicura(ByVal campo As Control, ByVal valore As Object)
        campo.Text = DataPerDescrizione(valore)
    End Sub

    ''' <summary>Valore per una cella di griglia: la data, o DBNull se manca.</summary>
    Public Function ValoreDataGridDaNullable(ByVal data As Date?) As Object
        If data.HasValue Then Return data.Value
        Return DBNull.Value
    End Function

    ' *************************************************************
    '        L E T T U R A   D A   R E A D E R   E   G R I G L I E
    ' *************************************************************

    ''' <summary>
    ''' Valore del campo di un record (SqlDataReader o DataRow); DBNull e un campo assente danno
    ''' Nothing.
    ''' </summary>
    Public Function ReaderValue(ByVal record As Object, ByVal nomeCampo As String) As Object
        If record Is Nothing Then Return Nothing
        Dim valore As Object
        Try
            valore = record(nomeCampo)
        Catch ex As IndexOutOfRangeException
            Return Nothing
        Catch ex As ArgumentException
            Return Nothing
        End Try
        If Vuoto(valore) Then Return Nothing
        Return valore
    End Function

    ''' <summary>Valore della cella nella colonna indicata; riga o colonna assenti e DBNull danno Nothing.</summary>
    Public Function GetGridCellValue(ByVal riga As DataGridViewRow, ByVal nomeColonna As String) As Object
        If riga Is Nothing Then Return Nothing
        If riga.DataGridView IsNot Nothing AndAlso Not riga.DataGridView.Columns.Contains(nomeColonna) Then Return Nothing
        Dim valore As Object = riga.Cells(nomeColonna).Value
        If Vuoto(valore) Then Return Nothing
        Return valore
    End Function

    ' *************************************************************
    '        F I L T R I   S Q L   P E R   D A T E
    ' *************************************************************

    ''' <summary>
    ''' Data come letterale SQL indipendente dalla lingua del server: '20240403', oppure
    ''' '2024-04-03T10:30:00' se c'è un'ora.
    ''' </summary>
    Public Function SqlDateLiteral(ByVal data As Date) As String
        If data.TimeOfDay = TimeSpan.Zero Then Return "'" & data.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "'"
        Return "'" & data.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture) & "'"
    End Function

    ' " AND campo >= dal AND campo < al" (dal facoltativo): i filtri lavorano per giorni interi,
    ' così i valori con un'ora nel giorno finale sono compresi.
    Private Function FiltroIntervallo(ByVal campo As String, ByVal dal As Date?, ByVal alEscluso As Date) As String
        Dim filtro As String = ""
        If dal.HasValue Then filtro = " AND " & campo & " >= " & SqlDateLiteral(dal.Value)
        Return filtro & " AND " & campo & " < " & SqlDateLiteral(alEscluso) & " "
    End Function

    ''' <summary>Condizione " AND ..." per i valori del giorno indicato.</summary>
    Public Function FiltroDataGiorno(ByVal campo As String, ByVal giorno As Date) As String
        Return FiltroIntervallo(campo, giorno.Date, giorno.Date.AddDays(1))
    End Function

    ''' <summary>Condizione " AND ..." dal giorno dataDa al giorno dataA compresi.</summary>
    Public Function FiltroDataDaA(ByVal campo As String, ByVal dataDa As Date, ByVal dataA As Date) As String
        Return FiltroIntervallo(campo, dataDa.Date, dataA.Date.AddDays(1))
    End Function

    ''' <summary>Condizione " AND ..." fino al giorno indicato compreso.</summary>
    Public Function FiltroDataFinoA(ByVal campo As String, ByVal dataA As Date) As String
        Return FiltroIntervallo(campo, Nothing, dataA.Date.AddDays(1))
    End Function

    ''' <summary>Condizione " AND ..." per il mese indicato.</summary>
    Public Function FiltroDataMese(ByVal campo As String, ByVal anno As Integer, ByVal mese As Integer) As String
        Dim primo As New Date(anno, mese, 1)
        Return FiltroIntervallo(campo, primo, primo.AddMonths(1))
    End Function

    ''' <summary>Condizione " AND ..." per l'anno indicato.</summary>
    Public Function FiltroDataAnno(ByVal campo As String, ByVal anno As Integer) As String
        Dim primo As New Date(anno, 1, 1)
        Return FiltroIntervallo(campo, primo, primo.AddYears(1))
    End Function

End Module
