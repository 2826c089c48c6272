Option Strict Off
Option Explicit On

Namespace DataSet1TableAdapters
    
    Partial Public Class TabContrattiCompravenditaTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal NumContratto As Global.System.Nullable(Of Integer),  _
                    ByVal Numerazione As String,  _
                    ByVal DataStipulaContratto As Date,  _
                    ByVal LuogoStipula As String,  _
                    ByVal TipoContratto As String,  _
                    ByVal NominativoAcquirente As String,  _
                    ByVal NominativoVenditore As String,  _
                    ByVal CodFiscaleAcquirente As String,  _
                    ByVal CodFiscaleVenditore As String,  _
                    ByVal PivaAcquirente As String,  _
                    ByVal PivaVenditore As String,  _
                    ByVal DataNascitaAcquirente As String,  _
                    ByVal DataNascitaVenditore As String,  _
                    ByVal LuogoNascitaAcquirente As String,  _
                    ByVal LuogoNascitaVenditore As String,  _
                    ByVal TipoENumDocIDentitàVenditore As String,  _
                    ByVal TipoENumDocIDentitàAcquirente As String,  _
                    ByVal IndirizzoAcquirente As String,  _
                    ByVal IndirizzoVenditore As String,  _
                    ByVal CittàAcquirente As String,  _
                    ByVal CittàVenditore As String,  _
                    ByVal ProvinciaAcquirente As String,  _
                    ByVal ProvinciaVenditore As String,  _
                    ByVal CapAcquirente As String,  _
                    ByVal CapVenditore As String,  _
                    ByVal TelefonoAcquirente As String,  _
                    ByVal TelefonoVenditore As String,  _
                    ByVal CellulareAcquirente As String,  _
                    ByVal CellulareVenditore As String,  _
                    ByVal EmailVenditore As String,  _
                    ByVal EmailAcquirente As String,  _
                    ByVal IDVeicolo As Global.System.Nullable(Of Integer),  _
                    ByVal Venduto As Global.System.Nullable(Of Boolean),  _
                    ByVal Impegnato As Global.System.Nullable(Of Boolean),  _
                    ByVal TipoVeicolo As String,  _
                    ByVal Marca As String,  _
                    ByVal ModelloAutomezzo As String,  _
                    ByVal NumTarga As String,  _
                    ByVal NumTelaio As String,  _
                    ByVal NumLIbrettoCircolazione As String,  _
                    ByVal NumCertificatoProprietà As String,  _
                    ByVal Alimentazione As String,  _
                    ByVal Colore As String,  _
                    ByVal KmPercorsi As String,  _
                    ByVal Cilindrata As String,  _
                    ByVal DataImmatricolazione As String,  _
                    ByVal DataUltimaRevisione As String,  _
                    ByVal DataProssimaRevisione As String,  _
                    ByVal DataUltimoTagliando As String,  _
                    ByVal ProvenienzaEstera As String,  _
                    ByVal Accessori As String,  _
                    ByVal NumProprietariPrecedenti As String,  _
                    ByVal StatoConservazioneAutomezzo As String,  _
                    ByVal ModalitàPagamento As String,  _
                    ByVal Prezzo As Global.System.Nullable(Of Decimal),  _
                    ByVal ImportoCauzione As Global.System.Nullable(Of Decimal),  _
                    ByVal ForoDiCompetenza As String,  _
                    ByVal Annotazioni As String,  _
                    ByVal LuogoConsegna As String,  _
                    ByVal DataConsegna As String,  _
                    ByVal OraConsegna As String,  _
                    ByVal InGaranzia As Global.System.Nullable(Of Boolean),  _
                    ByVal DataScadenzaGaranzia As String,  _
                    ByVal ProlungaGaranzia As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_IDContratto As Integer,  _
                    ByVal Original_NumContratto As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Numerazione As String,  _
                    ByVal Original_DataStipulaContratto As Date,  _
                    ByVal Original_LuogoStipula As String,  _
                    ByVal Original_TipoContratto As String,  _
                    ByVal Original_NominativoAcquirente As String,  _
                    ByVal Original_NominativoVenditore As String,  _
                    ByVal Original_CodFiscaleAcquirente As String,  _
                    ByVal Original_CodFiscaleVenditore As String,  _
                    ByVal Original_PivaAcquirente As String,  _
                    ByVal Original_PivaVenditore As String,  _
                    ByVal Original_DataNascitaAcquirente As String,  _
                    ByVal Original_DataNascitaVenditore As String,  _
                    ByVal Original_LuogoNascitaAcquirente As String,  _
                    ByVal Original_LuogoNascitaVenditore As String,  _
                    ByVal Original_TipoENumDocIDentitàVenditore As String,  _
                    ByVal Original_TipoENumDocIDentitàAcquirente As String,  _
                    ByVal Original_IndirizzoAcquirente As String,  _
                    ByVal Original_IndirizzoVenditore As String,  _
                    ByVal Original_CittàAcquirente As String,  _
                    ByVal Original_CittàVenditore As String,  _
                    ByVal Original_ProvinciaAcquirente As String,  _
                    ByVal Original_ProvinciaVenditore As String,  _
                    ByVal Original_CapAcquirente As String,  _
                    ByVal Original_CapVenditore As String,  _
                    ByVal Original_TelefonoAcquirente As String,  _
                    ByVal Original_TelefonoVenditore As String,  _
                    ByVal Original_CellulareAcquirente As String,  _
                    ByVal Original_CellulareVenditore As String,  _
                    ByVal Original_EmailVenditore As String,  _
                    ByVal Original_EmailAcquirente As String,  _
                    ByVal Original_IDVeicolo As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Venduto As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Impegnato As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_TipoVeicolo As String,  _
                    ByVal Original_Marca As String,  _
                    ByVal Original_ModelloAutomezzo As String,  _
                    ByVal Original_NumTarga As String,  _
                    ByVal Original_NumTelaio As String,  _
                    ByVal Original_NumLIbrettoCircolazione As String,  _
                    ByVal Original_NumCertificatoProprietà As String,  _
                    ByVal Original_Alimentazione As String,  _
                    ByVal Original_Colore As String,  _
                    ByVal Original_KmPercorsi As String,  _
                    ByVal Original_Cilindrata As String,  _
                    ByVal Original_DataImmatricolazione As String,  _
                    ByVal Original_DataUltimaRevisione As String,  _
                    ByVal Original_DataProssimaRevisione As String,  _
                    ByVal Original_DataUltimoTagliando As String,  _
                    ByVal Original_ProvenienzaEstera As String,  _
                    ByVal Original_NumProprietariPrecedenti As String,  _
                    ByVal Original_StatoConservazioneAutomezzo As String,  _
                    ByVal Original_ModalitàPagamento As String,  _
                    ByVal Original_Prezzo As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_ImportoCauzione As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_ForoDiCompetenza As String,  _
                    ByVal Original_LuogoConsegna As String,  _
                    ByVal Original_DataConsegna As String,  _
                    ByVal Original_OraConsegna As String,  _
                    ByVal Original_InGaranzia As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_DataScadenzaGaranzia As String,  _
                    ByVal Original_ProlungaGaranzia As Global.System.Nullable(Of Boolean)) As Integer
            Return Me.Update(NumContratto, Numerazione, DataStipulaContratto, LuogoStipula, TipoContratto, NominativoAcquirente, NominativoVenditore, CodFiscaleAcquirente, CodFiscaleVenditore, PivaAcquirente, PivaVenditore, DataNascitaAcquirente, DataNascitaVenditore, LuogoNascitaAcquirente, LuogoNascitaVenditore, TipoENumDocIDentitàVenditore, TipoENumDocIDentitàAcquirente, IndirizzoAcquirente, IndirizzoVenditore, CittàAcquirente, CittàVenditore, ProvinciaAcquirente, ProvinciaVenditore, CapAcquirente, CapVenditore, TelefonoAcquirente, TelefonoVenditore, CellulareAcquirente, CellulareVenditore, EmailVenditore, EmailAcquirente, IDVeicolo, Venduto, Impegnato, TipoVeicolo, Marca, ModelloAutomezzo, NumTarga, NumTelaio, NumLIbrettoCircolazione, NumCertificatoProprietà, Alimentazione, Colore, KmPercorsi, Cilindrata, DataImmatricolazione, DataUltimaRevisione, DataProssimaRevisione, DataUltimoTagliando, ProvenienzaEstera, Accessori, NumProprietariPrecedenti, StatoConservazioneAutomezzo, ModalitàPagamento, Prezzo, ImportoCauzione, ForoDiCompetenza, Annotazioni, LuogoConsegna, DataConsegna, OraConsegna, InGaranzia, DataScadenzaGaranzia, ProlungaGaranzia, Original_IDContratto, Original_NumContratto, Original_Numerazione, Original_DataStipulaContratto, Original_LuogoStipula, Original_TipoContratto, Original_NominativoAcquirente, Original_NominativoVenditore, Original_CodFiscaleAcquirente, Original_CodFiscaleVenditore, Original_PivaAcquirente, Original_PivaVenditore, Original_DataNascitaAcquirente, Original_DataNascitaVenditore, Original_LuogoNascitaAcquirente, Original_LuogoNascitaVenditore, Original_TipoENumDocIDentitàVenditore, Original_TipoENumDocIDentitàAcquirente, Original_IndirizzoAcquirente, Original_IndirizzoVenditore, Original_CittàAcquirente, Original_CittàVenditore, Original_ProvinciaAcquirente, Original_ProvinciaVenditore, Original_CapAcquirente, Original_CapVenditore, Original_TelefonoAcquirente, Original_TelefonoVenditore, Original_CellulareAcquirente, Original_CellulareVenditore, Original_EmailVenditore, Original_EmailAcquirente, Original_IDVeicolo, Original_Venduto, Original_Impegnato, Original_TipoVeicolo, Original_Marca, Original_ModelloAutomezzo, Original_NumTarga, Original_NumTelaio, Original_NumLIbrettoCircolazione, Original_NumCertificatoProprietà, Original_Alimentazione, Original_Colore, Original_KmPercorsi, Original_Cilindrata, Original_DataImmatricolazione, Original_DataUltimaRevisione, Original_DataProssimaRevisione, Original_DataUltimoTagliando, Original_ProvenienzaEstera, Original_NumProprietariPrecedenti, Original_StatoConservazioneAutomezzo, Original_ModalitàPagamento, Original_Prezzo, Original_ImportoCauzione, Original_ForoDiCompetenza, Original_LuogoConsegna, Original_DataConsegna, Original_OraConsegna, Original_InGaranzia, Original_DataScadenzaGaranzia, Original_ProlungaGaranzia, Original_IDContratto)
        End Function
    End Class
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class TabVeicoli_SchedaClienteTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "TabVeicoli_SchedaCliente"
            tableMapping.ColumnMappings.Add("IDVeicoloCliente", "IDVeicoloCliente")
            tableMapping.ColumnMappings.Add("IDCliente", "IDCliente")
            tableMapping.ColumnMappings.Add("NominativoProprietario", "NominativoProprietario")
            tableMapping.ColumnMappings.Add("Marca", "Marca")
            tableMapping.ColumnMappings.Add("ModelloAutomezzo", "ModelloAutomezzo")
            tableMapping.ColumnMappings.Add("TipoVeicolo", "TipoVeicolo")
            tableMapping.ColumnMappings.Add("Alimentazione", "Alimentazione")
            tableMapping.ColumnMappings.Add("Targa", "Targa")
            tableMapping.ColumnMappings.Add("Telaio", "Telaio")
            tableMapping.ColumnMappings.Add("KmPercorsi", "KmPercorsi")
            tableMapping.ColumnMappings.Add("KmLitro", "KmLitro")
            tableMapping.ColumnMappings.Add("Colore", "Colore")
            tableMapping.ColumnMappings.Add("Cilindrata", "Cilindrata")
            tableMapping.ColumnMappings.Add("DataAcquisto", "DataAcquisto")
            tableMapping.ColumnMappings.Add("PrezzoAcquisto", "PrezzoAcquisto")
            tableMapping.ColumnMappings.Add("Immatricolazione", "Immatricolazione")
            tableMapping.ColumnMappings.Add("Kilowatt", "Kilowatt")
            tableMapping.ColumnMappings.Add("Tipomotore", "Tipomotore")
            tableMapping.ColumnMappings.Add("InVendita", "InVendita")
            tableMapping.ColumnMappings.Add("Impegnato", "Impegnato")
            tableMapping.ColumnMappings.Add("Venduto", "Venduto")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.AMDatabaseConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT IDVeicoloCliente, IDCliente, NominativoProprietario, Marca, ModelloAutomez"& _ 
                "zo, TipoVeicolo, Alimentazione, Targa, Telaio, KmPercorsi, KmLitro, Colore, Cili"& _ 
                "ndrata, DataAcquisto, PrezzoAcquisto, Immatricolazione, Kilowatt, Tipomotore, In"& _ 
                "Vendita, Impegnato, Venduto FROM TabVeicoli_SchedaCliente"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSet1.TabVeicoli_SchedaClienteDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As DataSet1.TabVeicoli_SchedaClienteDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DataSet1.TabVeicoli_SchedaClienteDataTable = New DataSet1.TabVeicoli_SchedaClienteDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
    End Class
    
End Namespace
