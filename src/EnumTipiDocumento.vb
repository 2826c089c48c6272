' Enumerazioni comuni dei tipi di documento, dei tipi di articolo e delle anagrafiche. I valori
' sono quelli salvati nel database: TabDocumenti.TipoDocumento (1 DDT, 2 fattura, 4 ordine al
' fornitore, 5 ordine del cliente, 9 ricevuta fiscale, 10 fattura con carico, 11 DDT del
' fornitore, ...), ARTICOLI.IDTipologiaArticolo (5 servizio/manodopera, 99 riga di nota) e
' ANAGRAFICA.TipoContatto (4 vettore).

''' <summary>
''' Tipi di documento letti da frmArtSottoscortaPerOrdine. PrimaNota non è un tipo di
''' TabDocumenti: il valore -1 non è mai il tipo di un documento, così i rami "solo PrimaNota"
''' non scattano per gli ordini (4 e 5) che quella finestra registra.
''' </summary>
Public Enum eTipoDocumento
    PrimaNota = -1
End Enum

''' <summary>
''' Tipi del documento d'origine quando una scheda di intervento genera la fattura.
''' </summary>
Public Enum TipoDoc_enum
    ''' <summary>Ordine del cliente: le righe vengono dagli ordini non evasi.</summary>
    ORDINE = 5
    ''' <summary>Fattura del fornitore con carico: numero e data sono quelli del fornitore.</summary>
    FORN_ASSOCDDTFT = 10
    ''' <summary>DDT del fornitore: numero e data sono quelli del DDT.</summary>
    FORN_RCVDDT = 11
End Enum

''' <summary>
''' Tipo scelto in Form_Documenti.SelezionaTipoDoc quando un documento viene trasformato.
''' </summary>
Public Enum TipoDocSel_enum
    ''' <summary>Fattura di vendita.</summary>
    Documenti = 2
End Enum

''' <summary>
''' Documenti da includere nel dettaglio di un documento di vendita (ApriElencoDocDaIncludere): dal
''' menu delle schede di intervento si includono le schede (tipo 16).
''' </summary>
Public Enum DettaglioDocumenti
    DettaglioPrincipale = 16
End Enum

''' <summary>
''' Tipi di documento per cui la griglia gestisce la quantità da consegnare.
''' </summary>
Public Enum enumTipoDocumento
    DDT = 1
    ordine_fornitore = 4
End Enum

''' <summary>
''' Valori di ANAGRAFICA.TipoContatto.
''' </summary>
Public Enum enumTipologiaAnagrafica
    vettore = 4
End Enum

''' <summary>
''' Valori di ARTICOLI.IDTipologiaArticolo usati per le righe di nota.
''' </summary>
Public Enum eTipologiaArticolo
    Note_Descrizioni_99 = 99
End Enum

''' <summary>
''' Valori di ARTICOLI.IDTipologiaArticolo per le righe che non muovono il magazzino.
''' </summary>
Public Enum ENUM_TIPOARTICOLO
    Manodopera = 5
End Enum

''' <summary>
''' Documenti fiscali di vendita che registrano i pagamenti di prima registrazione. In questo
''' programma la fattura differita è, come l'immediata, del tipo 2; lo scontrino/ricevuta è il 9.
''' </summary>
Public Enum DocumentoFisc
    Fattura = 2
    FatturaDiff = 2
    Scontrino = 9
End Enum

''' <summary>
''' Indici del prezzo base di un listino (TabListiniPrezzi.IDPrzBase): 0 il listino del
''' costruttore, 100 il prezzo di acquisto scontato, da 1 a 10 il prezzo del listino con quell'ID.
''' </summary>
Public Enum DicPrzBase
    Prezzo1 = 1
    Prezzo2 = 2
    Prezzo3 = 3
    Prezzo4 = 4
    Prezzo5 = 5
    Prezzo6 = 6
    Prezzo7 = 7
    Prezzo8 = 8
    Prezzo9 = 9
    Prezzo10 = 10
    PrezzoScontato = 100
End Enum
