Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Private tableTabContrattiCompravendita As TabContrattiCompravenditaDataTable
    
    Private tableTabVeicoli_SchedaCliente As TabVeicoli_SchedaClienteDataTable
    
    Private tableMovimentazioneArticoli As MovimentazioneArticoliDataTable
    
    Private tableTabellaCodiciIva As TabellaCodiciIvaDataTable
    
    Private tableDTLottiSeriali As DTLottiSerialiDataTable
    
    Private tableDTRigheDocumento As Global.System.Data.DataTable
    
    Private tableTblAnagrafica As Global.System.Data.DataTable
    
    Private tableDTGestPartite As Global.System.Data.DataTable
    
    Private tableDTListaPrelievo As Global.System.Data.DataTable
    
    Private tableDTableInventario As Global.System.Data.DataTable
    
    Private tableTabMagazzini As Global.System.Data.DataTable
    
    Private tableTab_TipoConto As Global.System.Data.DataTable
    
    Private tableTabcalcPeso As Global.System.Data.DataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        Me.InitVars(false)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property TabContrattiCompravendita() As TabContrattiCompravenditaDataTable
        Get
            Return Me.tableTabContrattiCompravendita
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property TabVeicoli_SchedaCliente() As TabVeicoli_SchedaClienteDataTable
        Get
            Return Me.tableTabVeicoli_SchedaCliente
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property MovimentazioneArticoli() As MovimentazioneArticoliDataTable
        Get
            Return Me.tableMovimentazioneArticoli
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property TabellaCodiciIva() As TabellaCodiciIvaDataTable
        Get
            Return Me.tableTabellaCodiciIva
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property DTLottiSeriali() As DTLottiSerialiDataTable
        Get
            Return Me.tableDTLottiSeriali
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property DTRigheDocumento() As Global.System.Data.DataTable
        Get
            Return Me.tableDTRigheDocumento
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property TblAnagrafica() As Global.System.Data.DataTable
        Get
            Return Me.tableTblAnagrafica
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property DTGestPartite() As Global.System.Data.DataTable
        Get
            Return Me.tableDTGestPartite
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property DTListaPrelievo() As Global.System.Data.DataTable
        Get
            Return Me.tableDTListaPrelievo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property DTableInventario() As Global.System.Data.DataTable
        Get
            Return Me.tableDTableInventario
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property TabMagazzini() As Global.System.Data.DataTable
        Get
            Return Me.tableTabMagazzini
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property Tab_TipoConto() As Global.System.Data.DataTable
        Get
            Return Me.tableTab_TipoConto
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public ReadOnly Property TabcalcPeso() As Global.System.Data.DataTable
        Get
            Return Me.tableTabcalcPeso
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSet1 = CType(MyBase.Clone,DataSet1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTabContrattiCompravendita = CType(MyBase.Tables("TabContrattiCompravendita"),TabContrattiCompravenditaDataTable)
        If ((initTable = true) AndAlso (Not (Me.tableTabContrattiCompravendita) Is Nothing)) Then
            Me.tableTabContrattiCompravendita.InitVars
        End If
        Me.tableTabVeicoli_SchedaCliente = CType(MyBase.Tables("TabVeicoli_SchedaCliente"),TabVeicoli_SchedaClienteDataTable)
        If ((initTable = true) AndAlso (Not (Me.tableTabVeicoli_SchedaCliente) Is Nothing)) Then
            Me.tableTabVeicoli_SchedaCliente.InitVars
        End If
        Me.tableMovimentazioneArticoli = CType(MyBase.Tables("MovimentazioneArticoli"),MovimentazioneArticoliDataTable)
        If ((initTable = true) AndAlso (Not (Me.tableMovimentazioneArticoli) Is Nothing)) Then
            Me.tableMovimentazioneArticoli.InitVars
        End If
        Me.tableTabellaCodiciIva = CType(MyBase.Tables("TabellaCodiciIva"),TabellaCodiciIvaDataTable)
        If ((initTable = true) AndAlso (Not (Me.tableTabellaCodiciIva) Is Nothing)) Then
            Me.tableTabellaCodiciIva.InitVars
        End If
        Me.tableDTLottiSeriali = CType(MyBase.Tables("DTLottiSeriali"),DTLottiSerialiDataTable)
        If ((initTable = true) AndAlso (Not (Me.tableDTLottiSeriali) Is Nothing)) Then
            Me.tableDTLottiSeriali.InitVars
        End If
        Me.tableDTRigheDocumento = MyBase.Tables("DTRigheDocumento")
        Me.tableTblAnagrafica = MyBase.Tables("TblAnagrafica")
        Me.tableDTGestPartite = MyBase.Tables("DTGestPartite")
        Me.tableDTListaPrelievo = MyBase.Tables("DTListaPrelievo")
        Me.tableDTableInventario = MyBase.Tables("DTableInventario")
        Me.tableTabMagazzini = MyBase.Tables("TabMagazzini")
        Me.tableTab_TipoConto = MyBase.Tables("Tab_TipoConto")
        Me.tableTabcalcPeso = MyBase.Tables("TabcalcPeso")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTabContrattiCompravendita = New TabContrattiCompravenditaDataTable()
        MyBase.Tables.Add(Me.tableTabContrattiCompravendita)
        Me.tableTabVeicoli_SchedaCliente = New TabVeicoli_SchedaClienteDataTable()
        MyBase.Tables.Add(Me.tableTabVeicoli_SchedaCliente)
        Me.tableMovimentazioneArticoli = New MovimentazioneArticoliDataTable()
        MyBase.Tables.Add(Me.tableMovimentazioneArticoli)
        Me.tableTabellaCodiciIva = New TabellaCodiciIvaDataTable()
        MyBase.Tables.Add(Me.tableTabellaCodiciIva)
        Me.tableDTLottiSeriali = New DTLottiSerialiDataTable()
        MyBase.Tables.Add(Me.tableDTLottiSeriali)
        Me.tableDTRigheDocumento = New Global.System.Data.DataTable("DTRigheDocumento")
        MyBase.Tables.Add(Me.tableDTRigheDocumento)
        Me.tableTblAnagrafica = New Global.System.Data.DataTable("TblAnagrafica")
        MyBase.Tables.Add(Me.tableTblAnagrafica)
        Me.tableDTGestPartite = New Global.System.Data.DataTable("DTGestPartite")
        MyBase.Tables.Add(Me.tableDTGestPartite)
        Me.tableDTListaPrelievo = New Global.System.Data.DataTable("DTListaPrelievo")
        MyBase.Tables.Add(Me.tableDTListaPrelievo)
        Me.tableDTableInventario = New Global.System.Data.DataTable("DTableInventario")
        MyBase.Tables.Add(Me.tableDTableInventario)
        Me.tableTabMagazzini = New Global.System.Data.DataTable("TabMagazzini")
        MyBase.Tables.Add(Me.tableTabMagazzini)
        Me.tableTab_TipoConto = New Global.System.Data.DataTable("Tab_TipoConto")
        MyBase.Tables.Add(Me.tableTab_TipoConto)
        Me.tableTabcalcPeso = New Global.System.Data.DataTable("TabcalcPeso")
        MyBase.Tables.Add(Me.tableTabcalcPeso)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSet1 = New DataSet1()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class TabContrattiCompravenditaDataTable
        Inherits Global.System.Data.TypedTableBase(Of TabContrattiCompravenditaRow)
        
        Private columnIDContratto As Global.System.Data.DataColumn
        
        Private columnNumContratto As Global.System.Data.DataColumn
        
        Private columnNumerazione As Global.System.Data.DataColumn
        
        Private columnDataStipulaContratto As Global.System.Data.DataColumn
        
        Private columnLuogoStipula As Global.System.Data.DataColumn
        
        Private columnTipoContratto As Global.System.Data.DataColumn
        
        Private columnNominativoAcquirente As Global.System.Data.DataColumn
        
        Private columnNominativoVenditore As Global.System.Data.DataColumn
        
        Private columnCodFiscaleAcquirente As Global.System.Data.DataColumn
        
        Private columnCodFiscaleVenditore As Global.System.Data.DataColumn
        
        Private columnPivaAcquirente As Global.System.Data.DataColumn
        
        Private columnPivaVenditore As Global.System.Data.DataColumn
        
        Private columnDataNascitaAcquirente As Global.System.Data.DataColumn
        
        Private columnDataNascitaVenditore As Global.System.Data.DataColumn
        
        Private columnLuogoNascitaAcquirente As Global.System.Data.DataColumn
        
        Private columnLuogoNascitaVenditore As Global.System.Data.DataColumn
        
        Private columnTipoENumDocIDentitàVenditore As Global.System.Data.DataColumn
        
        Private columnTipoENumDocIDentitàAcquirente As Global.System.Data.DataColumn
        
        Private columnIndirizzoAcquirente As Global.System.Data.DataColumn
        
        Private columnIndirizzoVenditore As Global.System.Data.DataColumn
        
        Private columnCittàAcquirente As Global.System.Data.DataColumn
        
        Private columnCittàVenditore As Global.System.Data.DataColumn
        
        Private columnProvinciaAcquirente As Global.System.Data.DataColumn
        
        Private columnProvinciaVenditore As Global.System.Data.DataColumn
        
        Private columnCapAcquirente As Global.System.Data.DataColumn
        
        Private columnCapVenditore As Global.System.Data.DataColumn
        
        Private columnTelefonoAcquirente As Global.System.Data.DataColumn
        
        Private columnTelefonoVenditore As Global.System.Data.DataColumn
        
        Private columnCellulareAcquirente As Global.System.Data.DataColumn
        
        Private columnCellulareVenditore As Global.System.Data.DataColumn
        
        Private columnEmailVenditore As Global.System.Data.DataColumn
        
        Private columnEmailAcquirente As Global.System.Data.DataColumn
        
        Private columnIDVeicolo As Global.System.Data.DataColumn
        
        Private columnVenduto As Global.System.Data.DataColumn
        
        Private columnImpegnato As Global.System.Data.DataColumn
        
        Private columnTipoVeicolo As Global.System.Data.DataColumn
        
        Private columnMarca As Global.System.Data.DataColumn
        
        Private columnModelloAutomezzo As Global.System.Data.DataColumn
        
        Private columnNumTarga As Global.System.Data.DataColumn
        
        Private columnNumTelaio As Global.System.Data.DataColumn
        
        Private columnNumLIbrettoCircolazione As Global.System.Data.DataColumn
        
        Private columnNumCertificatoProprietà As Global.System.Data.DataColumn
        
        Private columnAlimentazione As Global.System.Data.DataColumn
        
        Private columnColore As Global.System.Data.DataColumn
        
        Private columnKmPercorsi As Global.System.Data.DataColumn
        
        Private columnCilindrata As Global.System.Data.DataColumn
        
        Private columnDataImmatricolazione As Global.System.Data.DataColumn
        
        Private columnDataUltimaRevisione As Global.System.Data.DataColumn
        
        Private columnDataProssimaRevisione As Global.System.Data.DataColumn
        
        Private columnDataUltimoTagliando As Global.System.Data.DataColumn
        
        Private columnProvenienzaEstera As Global.System.Data.DataColumn
        
        Private columnAccessori As Global.System.Data.DataColumn
        
        Private columnNumProprietariPrecedenti As Global.System.Data.DataColumn
        
        Private columnStatoConservazioneAutomezzo As Global.System.Data.DataColumn
        
        Private columnModalitàPagamento As Global.System.Data.DataColumn
        
        Private columnPrezzo As Global.System.Data.DataColumn
        
        Private columnImportoCauzione As Global.System.Data.DataColumn
        
        Private columnForoDiCompetenza As Global.System.Data.DataColumn
        
        Private columnAnnotazioni As Global.System.Data.DataColumn
        
        Private columnLuogoConsegna As Global.System.Data.DataColumn
        
        Private columnDataConsegna As Global.System.Data.DataColumn
        
        Private columnOraConsegna As Global.System.Data.DataColumn
        
        Private columnInGaranzia As Global.System.Data.DataColumn
        
        Private columnDataScadenzaGaranzia As Global.System.Data.DataColumn
        
        Private columnProlungaGaranzia As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TabContrattiCompravendita"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As TabContrattiCompravenditaRow
            Get
                Return CType(Me.Rows(index),TabContrattiCompravenditaRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TabContrattiCompravenditaDataTable = CType(MyBase.Clone,TabContrattiCompravenditaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TabContrattiCompravenditaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIDContratto = MyBase.Columns("IDContratto")
            Me.columnNumContratto = MyBase.Columns("NumContratto")
            Me.columnNumerazione = MyBase.Columns("Numerazione")
            Me.columnDataStipulaContratto = MyBase.Columns("DataStipulaContratto")
            Me.columnLuogoStipula = MyBase.Columns("LuogoStipula")
            Me.columnTipoContratto = MyBase.Columns("TipoContratto")
            Me.columnNominativoAcquirente = MyBase.Columns("NominativoAcquirente")
            Me.columnNominativoVenditore = MyBase.Columns("NominativoVenditore")
            Me.columnCodFiscaleAcquirente = MyBase.Columns("CodFiscaleAcquirente")
            Me.columnCodFiscaleVenditore = MyBase.Columns("CodFiscaleVenditore")
            Me.columnPivaAcquirente = MyBase.Columns("PivaAcquirente")
            Me.columnPivaVenditore = MyBase.Columns("PivaVenditore")
            Me.columnDataNascitaAcquirente = MyBase.Columns("DataNascitaAcquirente")
            Me.columnDataNascitaVenditore = MyBase.Columns("DataNascitaVenditore")
            Me.columnLuogoNascitaAcquirente = MyBase.Columns("LuogoNascitaAcquirente")
            Me.columnLuogoNascitaVenditore = MyBase.Columns("LuogoNascitaVenditore")
            Me.columnTipoENumDocIDentitàVenditore = MyBase.Columns("TipoENumDocIDentitàVenditore")
            Me.columnTipoENumDocIDentitàAcquirente = MyBase.Columns("TipoENumDocIDentitàAcquirente")
            Me.columnIndirizzoAcquirente = MyBase.Columns("IndirizzoAcquirente")
            Me.columnIndirizzoVenditore = MyBase.Columns("IndirizzoVenditore")
            Me.columnCittàAcquirente = MyBase.Columns("CittàAcquirente")
            Me.columnCittàVenditore = MyBase.Columns("CittàVenditore")
            Me.columnProvinciaAcquirente = MyBase.Columns("ProvinciaAcquirente")
            Me.columnProvinciaVenditore = MyBase.Columns("ProvinciaVenditore")
            Me.columnCapAcquirente = MyBase.Columns("CapAcquirente")
            Me.columnCapVenditore = MyBase.Columns("CapVenditore")
            Me.columnTelefonoAcquirente = MyBase.Columns("TelefonoAcquirente")
            Me.columnTelefonoVenditore = MyBase.Columns("TelefonoVenditore")
            Me.columnCellulareAcquirente = MyBase.Columns("CellulareAcquirente")
            Me.columnCellulareVenditore = MyBase.Columns("CellulareVenditore")
            Me.columnEmailVenditore = MyBase.Columns("EmailVenditore")
            Me.columnEmailAcquirente = MyBase.Columns("EmailAcquirente")
            Me.columnIDVeicolo = MyBase.Columns("IDVeicolo")
            Me.columnVenduto = MyBase.Columns("Venduto")
            Me.columnImpegnato = MyBase.Columns("Impegnato")
            Me.columnTipoVeicolo = MyBase.Columns("TipoVeicolo")
            Me.columnMarca = MyBase.Columns("Marca")
            Me.columnModelloAutomezzo = MyBase.Columns("ModelloAutomezzo")
            Me.columnNumTarga = MyBase.Columns("NumTarga")
            Me.columnNumTelaio = MyBase.Columns("NumTelaio")
            Me.columnNumLIbrettoCircolazione = MyBase.Columns("NumLIbrettoCircolazione")
            Me.columnNumCertificatoProprietà = MyBase.Columns("NumCertificatoProprietà")
            Me.columnAlimentazione = MyBase.Columns("Alimentazione")
            Me.columnColore = MyBase.Columns("Colore")
            Me.columnKmPercorsi = MyBase.Columns("KmPercorsi")
            Me.columnCilindrata = MyBase.Columns("Cilindrata")
            Me.columnDataImmatricolazione = MyBase.Columns("DataImmatricolazione")
            Me.columnDataUltimaRevisione = MyBase.Columns("DataUltimaRevisione")
            Me.columnDataProssimaRevisione = MyBase.Columns("DataProssimaRevisione")
            Me.columnDataUltimoTagliando = MyBase.Columns("DataUltimoTagliando")
            Me.columnProvenienzaEstera = MyBase.Columns("ProvenienzaEstera")
            Me.columnAccessori = MyBase.Columns("Accessori")
            Me.columnNumProprietariPrecedenti = MyBase.Columns("NumProprietariPrecedenti")
            Me.columnStatoConservazioneAutomezzo = MyBase.Columns("StatoConservazioneAutomezzo")
            Me.columnModalitàPagamento = MyBase.Columns("ModalitàPagamento")
            Me.columnPrezzo = MyBase.Columns("Prezzo")
            Me.columnImportoCauzione = MyBase.Columns("ImportoCauzione")
            Me.columnForoDiCompetenza = MyBase.Columns("ForoDiCompetenza")
            Me.columnAnnotazioni = MyBase.Columns("Annotazioni")
            Me.columnLuogoConsegna = MyBase.Columns("LuogoConsegna")
            Me.columnDataConsegna = MyBase.Columns("DataConsegna")
            Me.columnOraConsegna = MyBase.Columns("OraConsegna")
            Me.columnInGaranzia = MyBase.Columns("InGaranzia")
            Me.columnDataScadenzaGaranzia = MyBase.Columns("DataScadenzaGaranzia")
            Me.columnProlungaGaranzia = MyBase.Columns("ProlungaGaranzia")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIDContratto = New Global.System.Data.DataColumn("IDContratto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDContratto)
            Me.columnNumContratto = New Global.System.Data.DataColumn("NumContratto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumContratto)
            Me.columnNumerazione = New Global.System.Data.DataColumn("Numerazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerazione)
            Me.columnDataStipulaContratto = New Global.System.Data.DataColumn("DataStipulaContratto", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataStipulaContratto)
            Me.columnLuogoStipula = New Global.System.Data.DataColumn("LuogoStipula", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLuogoStipula)
            Me.columnTipoContratto = New Global.System.Data.DataColumn("TipoContratto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoContratto)
            Me.columnNominativoAcquirente = New Global.System.Data.DataColumn("NominativoAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNominativoAcquirente)
            Me.columnNominativoVenditore = New Global.System.Data.DataColumn("NominativoVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNominativoVenditore)
            Me.columnCodFiscaleAcquirente = New Global.System.Data.DataColumn("CodFiscaleAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodFiscaleAcquirente)
            Me.columnCodFiscaleVenditore = New Global.System.Data.DataColumn("CodFiscaleVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodFiscaleVenditore)
            Me.columnPivaAcquirente = New Global.System.Data.DataColumn("PivaAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPivaAcquirente)
            Me.columnPivaVenditore = New Global.System.Data.DataColumn("PivaVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPivaVenditore)
            Me.columnDataNascitaAcquirente = New Global.System.Data.DataColumn("DataNascitaAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataNascitaAcquirente)
            Me.columnDataNascitaVenditore = New Global.System.Data.DataColumn("DataNascitaVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataNascitaVenditore)
            Me.columnLuogoNascitaAcquirente = New Global.System.Data.DataColumn("LuogoNascitaAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLuogoNascitaAcquirente)
            Me.columnLuogoNascitaVenditore = New Global.System.Data.DataColumn("LuogoNascitaVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLuogoNascitaVenditore)
            Me.columnTipoENumDocIDentitàVenditore = New Global.System.Data.DataColumn("TipoENumDocIDentitàVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoENumDocIDentitàVenditore)
            Me.columnTipoENumDocIDentitàAcquirente = New Global.System.Data.DataColumn("TipoENumDocIDentitàAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoENumDocIDentitàAcquirente)
            Me.columnIndirizzoAcquirente = New Global.System.Data.DataColumn("IndirizzoAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoAcquirente)
            Me.columnIndirizzoVenditore = New Global.System.Data.DataColumn("IndirizzoVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoVenditore)
            Me.columnCittàAcquirente = New Global.System.Data.DataColumn("CittàAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCittàAcquirente)
            Me.columnCittàVenditore = New Global.System.Data.DataColumn("CittàVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCittàVenditore)
            Me.columnProvinciaAcquirente = New Global.System.Data.DataColumn("ProvinciaAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvinciaAcquirente)
            Me.columnProvinciaVenditore = New Global.System.Data.DataColumn("ProvinciaVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvinciaVenditore)
            Me.columnCapAcquirente = New Global.System.Data.DataColumn("CapAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCapAcquirente)
            Me.columnCapVenditore = New Global.System.Data.DataColumn("CapVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCapVenditore)
            Me.columnTelefonoAcquirente = New Global.System.Data.DataColumn("TelefonoAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelefonoAcquirente)
            Me.columnTelefonoVenditore = New Global.System.Data.DataColumn("TelefonoVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelefonoVenditore)
            Me.columnCellulareAcquirente = New Global.System.Data.DataColumn("CellulareAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCellulareAcquirente)
            Me.columnCellulareVenditore = New Global.System.Data.DataColumn("CellulareVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCellulareVenditore)
            Me.columnEmailVenditore = New Global.System.Data.DataColumn("EmailVenditore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailVenditore)
            Me.columnEmailAcquirente = New Global.System.Data.DataColumn("EmailAcquirente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailAcquirente)
            Me.columnIDVeicolo = New Global.System.Data.DataColumn("IDVeicolo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDVeicolo)
            Me.columnVenduto = New Global.System.Data.DataColumn("Venduto", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVenduto)
            Me.columnImpegnato = New Global.System.Data.DataColumn("Impegnato", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpegnato)
            Me.columnTipoVeicolo = New Global.System.Data.DataColumn("TipoVeicolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoVeicolo)
            Me.columnMarca = New Global.System.Data.DataColumn("Marca", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarca)
            Me.columnModelloAutomezzo = New Global.System.Data.DataColumn("ModelloAutomezzo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelloAutomezzo)
            Me.columnNumTarga = New Global.System.Data.DataColumn("NumTarga", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumTarga)
            Me.columnNumTelaio = New Global.System.Data.DataColumn("NumTelaio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumTelaio)
            Me.columnNumLIbrettoCircolazione = New Global.System.Data.DataColumn("NumLIbrettoCircolazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumLIbrettoCircolazione)
            Me.columnNumCertificatoProprietà = New Global.System.Data.DataColumn("NumCertificatoProprietà", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumCertificatoProprietà)
            Me.columnAlimentazione = New Global.System.Data.DataColumn("Alimentazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlimentazione)
            Me.columnColore = New Global.System.Data.DataColumn("Colore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColore)
            Me.columnKmPercorsi = New Global.System.Data.DataColumn("KmPercorsi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKmPercorsi)
            Me.columnCilindrata = New Global.System.Data.DataColumn("Cilindrata", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCilindrata)
            Me.columnDataImmatricolazione = New Global.System.Data.DataColumn("DataImmatricolazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataImmatricolazione)
            Me.columnDataUltimaRevisione = New Global.System.Data.DataColumn("DataUltimaRevisione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataUltimaRevisione)
            Me.columnDataProssimaRevisione = New Global.System.Data.DataColumn("DataProssimaRevisione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataProssimaRevisione)
            Me.columnDataUltimoTagliando = New Global.System.Data.DataColumn("DataUltimoTagliando", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataUltimoTagliando)
            Me.columnProvenienzaEstera = New Global.System.Data.DataColumn("ProvenienzaEstera", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvenienzaEstera)
            Me.columnAccessori = New Global.System.Data.DataColumn("Accessori", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccessori)
            Me.columnNumProprietariPrecedenti = New Global.System.Data.DataColumn("NumProprietariPrecedenti", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumProprietariPrecedenti)
            Me.columnStatoConservazioneAutomezzo = New Global.System.Data.DataColumn("StatoConservazioneAutomezzo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatoConservazioneAutomezzo)
            Me.columnModalitàPagamento = New Global.System.Data.DataColumn("ModalitàPagamento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModalitàPagamento)
            Me.columnPrezzo = New Global.System.Data.DataColumn("Prezzo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrezzo)
            Me.columnImportoCauzione = New Global.System.Data.DataColumn("ImportoCauzione", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportoCauzione)
            Me.columnForoDiCompetenza = New Global.System.Data.DataColumn("ForoDiCompetenza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnForoDiCompetenza)
            Me.columnAnnotazioni = New Global.System.Data.DataColumn("Annotazioni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnotazioni)
            Me.columnLuogoConsegna = New Global.System.Data.DataColumn("LuogoConsegna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLuogoConsegna)
            Me.columnDataConsegna = New Global.System.Data.DataColumn("DataConsegna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataConsegna)
            Me.columnOraConsegna = New Global.System.Data.DataColumn("OraConsegna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOraConsegna)
            Me.columnInGaranzia = New Global.System.Data.DataColumn("InGaranzia", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInGaranzia)
            Me.columnDataScadenzaGaranzia = New Global.System.Data.DataColumn("DataScadenzaGaranzia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataScadenzaGaranzia)
            Me.columnProlungaGaranzia = New Global.System.Data.DataColumn("ProlungaGaranzia", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProlungaGaranzia)
            Me.columnIDContratto.AutoIncrement = true
            Me.columnIDContratto.AutoIncrementSeed = -1
            Me.columnIDContratto.AutoIncrementStep = -1
            Me.columnIDContratto.AllowDBNull = false
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIDContratto}, true))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TabContrattiCompravenditaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TabContrattiCompravenditaRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TabContrattiCompravenditaRow
        Inherits Global.System.Data.DataRow
        
        Private tableTabContrattiCompravendita As TabContrattiCompravenditaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTabContrattiCompravendita = CType(Me.Table,TabContrattiCompravenditaDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class TabVeicoli_SchedaClienteDataTable
        Inherits Global.System.Data.TypedTableBase(Of TabVeicoli_SchedaClienteRow)
        
        Private columnIDVeicoloCliente As Global.System.Data.DataColumn
        
        Private columnIDCliente As Global.System.Data.DataColumn
        
        Private columnNominativoProprietario As Global.System.Data.DataColumn
        
        Private columnMarca As Global.System.Data.DataColumn
        
        Private columnModelloAutomezzo As Global.System.Data.DataColumn
        
        Private columnTipoVeicolo As Global.System.Data.DataColumn
        
        Private columnAlimentazione As Global.System.Data.DataColumn
        
        Private columnTarga As Global.System.Data.DataColumn
        
        Private columnTelaio As Global.System.Data.DataColumn
        
        Private columnKmPercorsi As Global.System.Data.DataColumn
        
        Private columnKmLitro As Global.System.Data.DataColumn
        
        Private columnColore As Global.System.Data.DataColumn
        
        Private columnCilindrata As Global.System.Data.DataColumn
        
        Private columnDataAcquisto As Global.System.Data.DataColumn
        
        Private columnPrezzoAcquisto As Global.System.Data.DataColumn
        
        Private columnImmatricolazione As Global.System.Data.DataColumn
        
        Private columnKilowatt As Global.System.Data.DataColumn
        
        Private columnTipomotore As Global.System.Data.DataColumn
        
        Private columnInVendita As Global.System.Data.DataColumn
        
        Private columnImpegnato As Global.System.Data.DataColumn
        
        Private columnVenduto As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TabVeicoli_SchedaCliente"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As TabVeicoli_SchedaClienteRow
            Get
                Return CType(Me.Rows(index),TabVeicoli_SchedaClienteRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TabVeicoli_SchedaClienteDataTable = CType(MyBase.Clone,TabVeicoli_SchedaClienteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TabVeicoli_SchedaClienteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIDVeicoloCliente = MyBase.Columns("IDVeicoloCliente")
            Me.columnIDCliente = MyBase.Columns("IDCliente")
            Me.columnNominativoProprietario = MyBase.Columns("NominativoProprietario")
            Me.columnMarca = MyBase.Columns("Marca")
            Me.columnModelloAutomezzo = MyBase.Columns("ModelloAutomezzo")
            Me.columnTipoVeicolo = MyBase.Columns("TipoVeicolo")
            Me.columnAlimentazione = MyBase.Columns("Alimentazione")
            Me.columnTarga = MyBase.Columns("Targa")
            Me.columnTelaio = MyBase.Columns("Telaio")
            Me.columnKmPercorsi = MyBase.Columns("KmPercorsi")
            Me.columnKmLitro = MyBase.Columns("KmLitro")
            Me.columnColore = MyBase.Columns("Colore")
            Me.columnCilindrata = MyBase.Columns("Cilindrata")
            Me.columnDataAcquisto = MyBase.Columns("DataAcquisto")
            Me.columnPrezzoAcquisto = MyBase.Columns("PrezzoAcquisto")
            Me.columnImmatricolazione = MyBase.Columns("Immatricolazione")
            Me.columnKilowatt = MyBase.Columns("Kilowatt")
            Me.columnTipomotore = MyBase.Columns("Tipomotore")
            Me.columnInVendita = MyBase.Columns("InVendita")
            Me.columnImpegnato = MyBase.Columns("Impegnato")
            Me.columnVenduto = MyBase.Columns("Venduto")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIDVeicoloCliente = New Global.System.Data.DataColumn("IDVeicoloCliente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDVeicoloCliente)
            Me.columnIDCliente = New Global.System.Data.DataColumn("IDCliente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDCliente)
            Me.columnNominativoProprietario = New Global.System.Data.DataColumn("NominativoProprietario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNominativoProprietario)
            Me.columnMarca = New Global.System.Data.DataColumn("Marca", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarca)
            Me.columnModelloAutomezzo = New Global.System.Data.DataColumn("ModelloAutomezzo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelloAutomezzo)
            Me.columnTipoVeicolo = New Global.System.Data.DataColumn("TipoVeicolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoVeicolo)
            Me.columnAlimentazione = New Global.System.Data.DataColumn("Alimentazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlimentazione)
            Me.columnTarga = New Global.System.Data.DataColumn("Targa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarga)
            Me.columnTelaio = New Global.System.Data.DataColumn("Telaio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelaio)
            Me.columnKmPercorsi = New Global.System.Data.DataColumn("KmPercorsi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKmPercorsi)
            Me.columnKmLitro = New Global.System.Data.DataColumn("KmLitro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKmLitro)
            Me.columnColore = New Global.System.Data.DataColumn("Colore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColore)
            Me.columnCilindrata = New Global.System.Data.DataColumn("Cilindrata", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCilindrata)
            Me.columnDataAcquisto = New Global.System.Data.DataColumn("DataAcquisto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataAcquisto)
            Me.columnPrezzoAcquisto = New Global.System.Data.DataColumn("PrezzoAcquisto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrezzoAcquisto)
            Me.columnImmatricolazione = New Global.System.Data.DataColumn("Immatricolazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImmatricolazione)
            Me.columnKilowatt = New Global.System.Data.DataColumn("Kilowatt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKilowatt)
            Me.columnTipomotore = New Global.System.Data.DataColumn("Tipomotore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipomotore)
            Me.columnInVendita = New Global.System.Data.DataColumn("InVendita", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInVendita)
            Me.columnImpegnato = New Global.System.Data.DataColumn("Impegnato", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpegnato)
            Me.columnVenduto = New Global.System.Data.DataColumn("Venduto", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVenduto)
            Me.columnIDVeicoloCliente.AutoIncrement = true
            Me.columnIDVeicoloCliente.AutoIncrementSeed = -1
            Me.columnIDVeicoloCliente.AutoIncrementStep = -1
            Me.columnIDVeicoloCliente.AllowDBNull = false
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIDVeicoloCliente}, true))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TabVeicoli_SchedaClienteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TabVeicoli_SchedaClienteRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TabVeicoli_SchedaClienteRow
        Inherits Global.System.Data.DataRow
        
        Private tableTabVeicoli_SchedaCliente As TabVeicoli_SchedaClienteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTabVeicoli_SchedaCliente = CType(Me.Table,TabVeicoli_SchedaClienteDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class MovimentazioneArticoliDataTable
        Inherits Global.System.Data.TypedTableBase(Of MovimentazioneArticoliRow)
        
        Private columnIDMovArticoli As Global.System.Data.DataColumn
        
        Private columnDataOperazione As Global.System.Data.DataColumn
        
        Private columnIDArticolo As Global.System.Data.DataColumn
        
        Private columnCodiceArticolo As Global.System.Data.DataColumn
        
        Private columnDescrizione As Global.System.Data.DataColumn
        
        Private columnRagSociale_DescNominativo As Global.System.Data.DataColumn
        
        Private columnCaricato As Global.System.Data.DataColumn
        
        Private columnScaricato As Global.System.Data.DataColumn
        
        Private columnPrezzoUnitario As Global.System.Data.DataColumn
        
        Private columnPrzUnitarioIvato As Global.System.Data.DataColumn
        
        Private columnCausale As Global.System.Data.DataColumn
        
        Private columnSerialeLotto As Global.System.Data.DataColumn
        
        Private columnMagazzino As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MovimentazioneArticoli"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As MovimentazioneArticoliRow
            Get
                Return CType(Me.Rows(index),MovimentazioneArticoliRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MovimentazioneArticoliDataTable = CType(MyBase.Clone,MovimentazioneArticoliDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MovimentazioneArticoliDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIDMovArticoli = MyBase.Columns("IDMovArticoli")
            Me.columnDataOperazione = MyBase.Columns("DataOperazione")
            Me.columnIDArticolo = MyBase.Columns("IDArticolo")
            Me.columnCodiceArticolo = MyBase.Columns("CodiceArticolo")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnRagSociale_DescNominativo = MyBase.Columns("RagSociale_DescNominativo")
            Me.columnCaricato = MyBase.Columns("Caricato")
            Me.columnScaricato = MyBase.Columns("Scaricato")
            Me.columnPrezzoUnitario = MyBase.Columns("PrezzoUnitario")
            Me.columnPrzUnitarioIvato = MyBase.Columns("PrzUnitarioIvato")
            Me.columnCausale = MyBase.Columns("Causale")
            Me.columnSerialeLotto = MyBase.Columns("SerialeLotto")
            Me.columnMagazzino = MyBase.Columns("Magazzino")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIDMovArticoli = New Global.System.Data.DataColumn("IDMovArticoli", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDMovArticoli)
            Me.columnDataOperazione = New Global.System.Data.DataColumn("DataOperazione", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataOperazione)
            Me.columnIDArticolo = New Global.System.Data.DataColumn("IDArticolo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDArticolo)
            Me.columnCodiceArticolo = New Global.System.Data.DataColumn("CodiceArticolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceArticolo)
            Me.columnDescrizione = New Global.System.Data.DataColumn("Descrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizione)
            Me.columnRagSociale_DescNominativo = New Global.System.Data.DataColumn("RagSociale_DescNominativo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRagSociale_DescNominativo)
            Me.columnCaricato = New Global.System.Data.DataColumn("Caricato", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaricato)
            Me.columnScaricato = New Global.System.Data.DataColumn("Scaricato", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScaricato)
            Me.columnPrezzoUnitario = New Global.System.Data.DataColumn("PrezzoUnitario", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrezzoUnitario)
            Me.columnPrzUnitarioIvato = New Global.System.Data.DataColumn("PrzUnitarioIvato", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrzUnitarioIvato)
            Me.columnCausale = New Global.System.Data.DataColumn("Causale", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCausale)
            Me.columnSerialeLotto = New Global.System.Data.DataColumn("SerialeLotto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialeLotto)
            Me.columnMagazzino = New Global.System.Data.DataColumn("Magazzino", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMagazzino)
            Me.columnIDMovArticoli.AutoIncrement = true
            Me.columnIDMovArticoli.AutoIncrementSeed = -1
            Me.columnIDMovArticoli.AutoIncrementStep = -1
            Me.columnIDMovArticoli.AllowDBNull = false
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIDMovArticoli}, true))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MovimentazioneArticoliRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MovimentazioneArticoliRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class MovimentazioneArticoliRow
        Inherits Global.System.Data.DataRow
        
        Private tableMovimentazioneArticoli As MovimentazioneArticoliDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMovimentazioneArticoli = CType(Me.Table,MovimentazioneArticoliDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class TabellaCodiciIvaDataTable
        Inherits Global.System.Data.TypedTableBase(Of TabellaCodiciIvaRow)
        
        Private columnIDCodiceIva As Global.System.Data.DataColumn
        
        Private columnCodiceIva As Global.System.Data.DataColumn
        
        Private columnDescrizione As Global.System.Data.DataColumn
        
        Private columnAliquotaIva As Global.System.Data.DataColumn
        
        Private columnNatura As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TabellaCodiciIva"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As TabellaCodiciIvaRow
            Get
                Return CType(Me.Rows(index),TabellaCodiciIvaRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TabellaCodiciIvaDataTable = CType(MyBase.Clone,TabellaCodiciIvaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TabellaCodiciIvaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIDCodiceIva = MyBase.Columns("IDCodiceIva")
            Me.columnCodiceIva = MyBase.Columns("CodiceIva")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnAliquotaIva = MyBase.Columns("AliquotaIva")
            Me.columnNatura = MyBase.Columns("Natura")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIDCodiceIva = New Global.System.Data.DataColumn("IDCodiceIva", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDCodiceIva)
            Me.columnCodiceIva = New Global.System.Data.DataColumn("CodiceIva", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceIva)
            Me.columnDescrizione = New Global.System.Data.DataColumn("Descrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizione)
            Me.columnAliquotaIva = New Global.System.Data.DataColumn("AliquotaIva", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliquotaIva)
            Me.columnNatura = New Global.System.Data.DataColumn("Natura", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNatura)
            Me.columnIDCodiceIva.AutoIncrement = true
            Me.columnIDCodiceIva.AutoIncrementSeed = -1
            Me.columnIDCodiceIva.AutoIncrementStep = -1
            Me.columnIDCodiceIva.AllowDBNull = false
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIDCodiceIva}, true))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TabellaCodiciIvaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TabellaCodiciIvaRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TabellaCodiciIvaRow
        Inherits Global.System.Data.DataRow
        
        Private tableTabellaCodiciIva As TabellaCodiciIvaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTabellaCodiciIva = CType(Me.Table,TabellaCodiciIvaDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class DTLottiSerialiDataTable
        Inherits Global.System.Data.TypedTableBase(Of DTLottiSerialiRow)
        
        Private columnIDArticolo As Global.System.Data.DataColumn
        
        Private columnUM As Global.System.Data.DataColumn
        
        Private columnCodiceArticolo As Global.System.Data.DataColumn
        
        Private columnDescrizione As Global.System.Data.DataColumn
        
        Private columnUltimoFornitore As Global.System.Data.DataColumn
        
        Private columncategoria As Global.System.Data.DataColumn
        
        Private columnSerialeLotto As Global.System.Data.DataColumn
        
        Private columnGiacenza As Global.System.Data.DataColumn
        
        Private columnScadenza As Global.System.Data.DataColumn
        
        Private columnIDMovArticoli As Global.System.Data.DataColumn
        
        Private columnSerialeLottoPadre As Global.System.Data.DataColumn
        
        Private columnDataProduzioneLotto As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DTLottiSeriali"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As DTLottiSerialiRow
            Get
                Return CType(Me.Rows(index),DTLottiSerialiRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DTLottiSerialiDataTable = CType(MyBase.Clone,DTLottiSerialiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DTLottiSerialiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIDArticolo = MyBase.Columns("IDArticolo")
            Me.columnUM = MyBase.Columns("UM")
            Me.columnCodiceArticolo = MyBase.Columns("CodiceArticolo")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnUltimoFornitore = MyBase.Columns("UltimoFornitore")
            Me.columncategoria = MyBase.Columns("categoria")
            Me.columnSerialeLotto = MyBase.Columns("SerialeLotto")
            Me.columnGiacenza = MyBase.Columns("Giacenza")
            Me.columnScadenza = MyBase.Columns("Scadenza")
            Me.columnIDMovArticoli = MyBase.Columns("IDMovArticoli")
            Me.columnSerialeLottoPadre = MyBase.Columns("SerialeLottoPadre")
            Me.columnDataProduzioneLotto = MyBase.Columns("DataProduzioneLotto")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIDArticolo = New Global.System.Data.DataColumn("IDArticolo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDArticolo)
            Me.columnUM = New Global.System.Data.DataColumn("UM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUM)
            Me.columnCodiceArticolo = New Global.System.Data.DataColumn("CodiceArticolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceArticolo)
            Me.columnDescrizione = New Global.System.Data.DataColumn("Descrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizione)
            Me.columnUltimoFornitore = New Global.System.Data.DataColumn("UltimoFornitore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUltimoFornitore)
            Me.columncategoria = New Global.System.Data.DataColumn("categoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncategoria)
            Me.columnSerialeLotto = New Global.System.Data.DataColumn("SerialeLotto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialeLotto)
            Me.columnGiacenza = New Global.System.Data.DataColumn("Giacenza", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiacenza)
            Me.columnScadenza = New Global.System.Data.DataColumn("Scadenza", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScadenza)
            Me.columnIDMovArticoli = New Global.System.Data.DataColumn("IDMovArticoli", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDMovArticoli)
            Me.columnSerialeLottoPadre = New Global.System.Data.DataColumn("SerialeLottoPadre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialeLottoPadre)
            Me.columnDataProduzioneLotto = New Global.System.Data.DataColumn("DataProduzioneLotto", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataProduzioneLotto)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DTLottiSerialiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTLottiSerialiRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DTLottiSerialiRow
        Inherits Global.System.Data.DataRow
        
        Private tableDTLottiSeriali As DTLottiSerialiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDTLottiSeriali = CType(Me.Table,DTLottiSerialiDataTable)
        End Sub
    End Class
    
End Class
