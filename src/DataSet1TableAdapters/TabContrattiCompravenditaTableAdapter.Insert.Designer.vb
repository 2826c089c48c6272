Option Strict Off
Option Explicit On

Namespace DataSet1TableAdapters
    
    Partial Public Class TabContrattiCompravenditaTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal NumContratto As Global.System.Nullable(Of Integer), ByVal Numerazione As String, ByVal DataStipulaContratto As Date, ByVal LuogoStipula As String, ByVal TipoContratto As String, ByVal NominativoAcquirente As String, ByVal NominativoVenditore As String, ByVal CodFiscaleAcquirente As String, ByVal CodFiscaleVenditore As String, ByVal PivaAcquirente As String, ByVal PivaVenditore As String, ByVal DataNascitaAcquirente As String, ByVal DataNascitaVenditore As String, ByVal LuogoNascitaAcquirente As String, ByVal LuogoNascitaVenditore As String, ByVal TipoENumDocIDentitàVenditore As String, ByVal TipoENumDocIDentitàAcquirente As String, ByVal IndirizzoAcquirente As String, ByVal IndirizzoVenditore As String, ByVal CittàAcquirente As String, ByVal CittàVenditore As String, ByVal ProvinciaAcquirente As String, ByVal ProvinciaVenditore As String, ByVal CapAcquirente As String, ByVal CapVenditore As String, ByVal TelefonoAcquirente As String, ByVal TelefonoVenditore As String, ByVal CellulareAcquirente As String, ByVal CellulareVenditore As String, ByVal EmailVenditore As String, ByVal EmailAcquirente As String, ByVal IDVeicolo As Global.System.Nullable(Of Integer), ByVal Venduto As Global.System.Nullable(Of Boolean), ByVal Impegnato As Global.System.Nullable(Of Boolean), ByVal TipoVeicolo As String, ByVal Marca As String, ByVal ModelloAutomezzo As String, ByVal NumTarga As String, ByVal NumTelaio As String, ByVal NumLIbrettoCircolazione As String, ByVal NumCertificatoProprietà As String, ByVal Alimentazione As String, ByVal Colore As String, ByVal KmPercorsi As String, ByVal Cilindrata As String, ByVal DataImmatricolazione As String, ByVal DataUltimaRevisione As String, ByVal DataProssimaRevisione As String, ByVal DataUltimoTagliando As String, ByVal ProvenienzaEstera As String, ByVal Accessori As String, ByVal NumProprietariPrecedenti As String, ByVal StatoConservazioneAutomezzo As String, ByVal ModalitàPagamento As String, ByVal Prezzo As Global.System.Nullable(Of Decimal), ByVal ImportoCauzione As Global.System.Nullable(Of Decimal), ByVal ForoDiCompetenza As String, ByVal Annotazioni As String, ByVal LuogoConsegna As String, ByVal DataConsegna As String, ByVal OraConsegna As String, ByVal InGaranzia As Global.System.Nullable(Of Boolean), ByVal DataScadenzaGaranzia As String, ByVal ProlungaGaranzia As Global.System.Nullable(Of Boolean)) As Integer
            If (NumContratto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(NumContratto.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (Numerazione Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Numerazione,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(DataStipulaContratto,Date)
            If (LuogoStipula Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(LuogoStipula,String)
            End If
            If (TipoContratto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(TipoContratto,String)
            End If
            If (NominativoAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(NominativoAcquirente,String)
            End If
            If (NominativoVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(NominativoVenditore,String)
            End If
            If (CodFiscaleAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(CodFiscaleAcquirente,String)
            End If
            If (CodFiscaleVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(CodFiscaleVenditore,String)
            End If
            If (PivaAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(PivaAcquirente,String)
            End If
            If (PivaVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(PivaVenditore,String)
            End If
            If (DataNascitaAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(DataNascitaAcquirente,String)
            End If
            If (DataNascitaVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(DataNascitaVenditore,String)
            End If
            If (LuogoNascitaAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(LuogoNascitaAcquirente,String)
            End If
            If (LuogoNascitaVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(LuogoNascitaVenditore,String)
            End If
            If (TipoENumDocIDentitàVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(TipoENumDocIDentitàVenditore,String)
            End If
            If (TipoENumDocIDentitàAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(TipoENumDocIDentitàAcquirente,String)
            End If
            If (IndirizzoAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(IndirizzoAcquirente,String)
            End If
            If (IndirizzoVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(IndirizzoVenditore,String)
            End If
            If (CittàAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(CittàAcquirente,String)
            End If
            If (CittàVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(CittàVenditore,String)
            End If
            If (ProvinciaAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(ProvinciaAcquirente,String)
            End If
            If (ProvinciaVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(ProvinciaVenditore,String)
            End If
            If (CapAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(CapAcquirente,String)
            End If
            If (CapVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(CapVenditore,String)
            End If
            If (TelefonoAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(TelefonoAcquirente,String)
            End If
            If (TelefonoVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(TelefonoVenditore,String)
            End If
            If (CellulareAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(CellulareAcquirente,String)
            End If
            If (CellulareVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(CellulareVenditore,String)
            End If
            If (EmailVenditore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(EmailVenditore,String)
            End If
            If (EmailAcquirente Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(EmailAcquirente,String)
            End If
            If (IDVeicolo.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(IDVeicolo.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Venduto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Venduto.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Impegnato.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Impegnato.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (TipoVeicolo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(TipoVeicolo,String)
            End If
            If (Marca Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Marca,String)
            End If
            If (ModelloAutomezzo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(ModelloAutomezzo,String)
            End If
            If (NumTarga Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(NumTarga,String)
            End If
            If (NumTelaio Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(NumTelaio,String)
            End If
            If (NumLIbrettoCircolazione Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(NumLIbrettoCircolazione,String)
            End If
            If (NumCertificatoProprietà Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(NumCertificatoProprietà,String)
            End If
            If (Alimentazione Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(Alimentazione,String)
            End If
            If (Colore Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Colore,String)
            End If
            If (KmPercorsi Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(KmPercorsi,String)
            End If
            If (Cilindrata Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Cilindrata,String)
            End If
            If (DataImmatricolazione Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(DataImmatricolazione,String)
            End If
            If (DataUltimaRevisione Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(DataUltimaRevisione,String)
            End If
            If (DataProssimaRevisione Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(DataProssimaRevisione,String)
            End If
            If (DataUltimoTagliando Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(DataUltimoTagliando,String)
            End If
            If (ProvenienzaEstera Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(ProvenienzaEstera,String)
            End If
            If (Accessori Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(Accessori,String)
            End If
            If (NumProprietariPrecedenti Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(NumProprietariPrecedenti,String)
            End If
            If (StatoConservazioneAutomezzo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(StatoConservazioneAutomezzo,String)
            End If
            If (ModalitàPagamento Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(ModalitàPagamento,String)
            End If
            If (Prezzo.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(Prezzo.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (ImportoCauzione.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(ImportoCauzione.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (ForoDiCompetenza Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(ForoDiCompetenza,String)
            End If
            If (Annotazioni Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(Annotazioni,String)
            End If
            If (LuogoConsegna Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(LuogoConsegna,String)
            End If
            If (DataConsegna Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(DataConsegna,String)
            End If
            If (OraConsegna Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(OraConsegna,String)
            End If
            If (InGaranzia.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(InGaranzia.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (DataScadenzaGaranzia Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(DataScadenzaGaranzia,String)
            End If
            If (ProlungaGaranzia.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(ProlungaGaranzia.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
