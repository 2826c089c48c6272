Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "18.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ObveVik.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property anteprimaNonDisponibile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("anteprimaNonDisponibile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ApriPaginaServizio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ApriPaginaServizio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property atb_calendario() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("atb_calendario", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AutoAvanti() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AutoAvanti", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AutoIndietro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AutoIndietro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property avanti() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avanti", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back_arrow_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back_arrow_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back_to_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back_to_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back_to_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back_to_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back_to_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back_to_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back_to_80px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back_to_80px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property binder_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binder_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property car_service_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("car_service_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cashbook_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cashbook_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property code128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("code128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ColoreTasti() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ColoreTasti", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property combo_chart_35px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("combo_chart_35px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property copy_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("copy_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CreaESalvaXML30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CreaESalvaXML30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property customs_clearance_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("customs_clearance_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property decrease_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("decrease_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property down_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("down_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property download_from_cloud_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("download_from_cloud_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property download_from_cloud_32px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("download_from_cloud_32px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EAN13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EAN13", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edit_remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_remove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edita_InRiga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edita_InRiga", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edita_InRigaDIsabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edita_InRigaDIsabled", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property enterprise_auto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("enterprise_auto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property equal_sign_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("equal_sign_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property esempioPrestashop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("esempioPrestashop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EventiAttività() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EventiAttività", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property facebook_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("facebook_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property evralix_spinner_attesa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("evralix_spinner_attesa", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property file_delivery_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("file_delivery_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property file_genDoc_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("file_genDoc_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property footer_ObveVik() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("footer ObveVik", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property footer_ObveVik1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("footer ObveVik1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property forward_button_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("forward_button_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property full_auto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("full_auto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property general_ledger_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("general_ledger_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property giu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("giu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property go_back_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("go_back_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property go_down_20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("go-down_20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property go_up_20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("go-up_20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property help21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property help30x33() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help30x33", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icona_Cartella() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icona_Cartella", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_AccountPosta30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AccountPosta30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Add", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Add_in_dg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Add_in_dg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Add20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Add20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Add25x25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Add25x25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_addColonne20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_addColonne20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_AddIncella20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AddIncella20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_AdobeAcrobat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AdobeAcrobat", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_AdobeAcrobat1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AdobeAcrobat1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_AggAlDoc20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AggAlDoc20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Annulla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Annulla", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Annulla20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Annulla20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_apply() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_apply", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_apply_in_dg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_apply_in_dg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_apply22x22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_apply22x22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_ArchivioAppto_30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ArchivioAppto_30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_articolo20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_articolo20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_BakcupERipristino_30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_BakcupERipristino_30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_cancDoc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_cancDoc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_ConfigInDg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ConfigInDg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_ConfigInDg1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ConfigInDg1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_configura20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_configura20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_configura30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_configura30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_CreaFattPA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_CreaFattPA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_del_in_dg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_del_in_dg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_DUplicaDoc30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_DUplicaDoc30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_elencoScadenze() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_elencoScadenze", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_eliminaDB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_eliminaDB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Esporta20x22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Esporta20x22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_first_20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_first_20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_giacenza20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_giacenza20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Img_InviaEmail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Img_InviaEmail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_NuovaEMail30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_NuovaEMail30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Nuovo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nuovo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Nuovo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nuovo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_NuovoAppTo_30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_NuovoAppTo_30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_nuovoDB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_nuovoDB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_NuovoInDg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_NuovoInDg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_planning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_planning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_previewStampa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_previewStampa", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Previous_20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Previous_20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_select1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_select1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_SelectFalse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_SelectFalse", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_vbanco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_vbanco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_Veicoli_ForSale258x100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Veicoli_ForSale258x100", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_VeicoliInVendita() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_VeicoliInVendita", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImgAllegati20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImgAllegati20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImgAllegati30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImgAllegati30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgCorrispettivi58x55() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgCorrispettivi58x55", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgHelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgHelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgSubtotale40x44() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgSubtotale40x44", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImgUpdateDB22x22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImgUpdateDB22x22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImgUpdateDB22x221() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImgUpdateDB22x221", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property indietro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("indietro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property info_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info-icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property info_icon_yellow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info-icon-yellow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Instagram_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Instagram_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LatoGuidatore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LatoGuidatore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LatoPasseggero() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LatoPasseggero", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property linkedin_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linkedin_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property lock_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lock_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Logo_con_sfondo_bianco_Autofficina() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logo con sfondo bianco Autofficina", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Logo_con_sfondo_bianco_Autofficina1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logo con sfondo bianco Autofficina1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Logo_con_sfondo_bianco_Autofficina2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logo con sfondo bianco Autofficina2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logowall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logowall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logowall2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logowall2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_collapse_double_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_collapse_double_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_expand_double_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_expand_double_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property message_error_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("message_error_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property message_high_priority_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("message_high_priority_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property message_info_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("message_info_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property next_page_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("next_page_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NuovoAppuntamento() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NuovoAppuntamento", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property oracorrente() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("oracorrente", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OrdiniWeb140x70() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OrdiniWeb140x70", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property oro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("oro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property padlock_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("padlock_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property paste_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("paste_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PDF_Email() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PDF_Email", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrestaShop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrestaShop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PreviewStampa20x20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PreviewStampa20x20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RefreshOggetto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RefreshOggetto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RefreshOggetto2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RefreshOggetto2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RefreshOggetto30x28() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RefreshOggetto30x28", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RisincronizzaDatiTraSedi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RisincronizzaDatiTraSedi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RisorseImpiegate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RisorseImpiegate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SalvaEInviaXML() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SalvaEInviaXML", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property save25x25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save25x25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property scanner30x30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("scanner30x30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SceltaVersioneAutoMDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SceltaVersioneAutoMDF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SIncronizzatrasedi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SIncronizzatrasedi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property smart_auto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("smart_auto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property text_cursor_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("text_cursor_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property timesheet_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("timesheet_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property up_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("up_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property upward_arrow_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("upward_arrow_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property VeicoliInVendita30x39() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VeicoliInVendita30x39", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_access_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_access_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_accounting_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_accounting_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_accounting_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_accounting_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_25px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_25px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_Bianco_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_Bianco_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_database_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_database_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_new_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_new_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_receipt_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_receipt_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_add_row_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_add_row_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_AddAlDoc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_AddAlDoc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_AddAlDoc_min() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_AddAlDoc_min", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_addNewCar_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_addNewCar_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_administrative_tools_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_administrative_tools_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_adobe_photoshop_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_adobe_photoshop_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_agreement_contratto_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_agreement_contratto_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_anagraficaPanel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_anagraficaPanel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_archive_list_of_parts_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_archive_list_of_parts_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_arrow_end_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_arrow_end_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_arrow_go_to_end_16px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_arrow_go_to_end_16px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_arrow_go_to_end_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_arrow_go_to_end_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_arrow_skip_to_start_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_arrow_skip_to_start_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_arrow_sort_left_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_arrow_sort_left_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_arrow_sort_right_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_arrow_sort_right_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_ask_question_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_ask_question_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_associa_nominativo_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_associa_nominativo_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_attach_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_attach_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_attach_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_attach_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_baby_calendar_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_baby_calendar_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_barcode_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_barcode_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_barcode_reader_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_barcode_reader_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_bill_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_bill_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_book_and_pencil_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_book_and_pencil_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_brake_discs_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_brake_discs_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btn_contratto_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btn_contratto_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btn_credenziali_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btn_credenziali_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btn_e_commerce_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btn_e-commerce_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btn_ricambi_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btn_ricambi_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btn_SchedaIntervento_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btn_SchedaIntervento_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btn_SchedaVeicolo_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btn_SchedaVeicolo_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btn_venditaVeicoli_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btn_venditaVeicoli_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnAgenti_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnAgenti_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnArticoli_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnArticoli_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnArticoliSottoscorta_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnArticoliSottoscorta_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnAspettoBeni_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnAspettoBeni_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnCaricaMagazzino_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnCaricaMagazzino_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnCategorie_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnCategorie_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnClienti_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnClienti_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnCodiciIva_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnCodiciIva_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnColori_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnColori_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnDDt_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnDDt_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnDDtCaricoMag_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnDDtCaricoMag_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnElencoArticoli_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnElencoArticoli_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnElencoMovimenti_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnElencoMovimenti_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnElencoNominativi_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnElencoNominativi_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnEntrateUscite_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnEntrateUscite_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnfattura_accompagnatoria_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnfattura_accompagnatoria_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnfattura_immediata_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnfattura_immediata_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnFornitori_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnFornitori_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnImporta_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnImporta_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnInventario_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnInventario_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnListini_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnListini_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnMagazzini_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnMagazzini_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnModalitàPagamento_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnModalitàPagamento_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnOrdini_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnOrdini_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnOrdiniWeb_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnOrdiniWeb_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnPlanning_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnPlanning_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnPreventivo_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnPreventivo_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnPrimaNota_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnPrimaNota_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnPrimaNotaIva_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnPrimaNotaIva_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnPromemoria_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnPromemoria_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnScadenzePag_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnScadenzePag_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnSincronizzaSedi_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnSincronizzaSedi_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnSottoCategorie_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnSottoCategorie_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnStatistiche_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnStatistiche_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnTaglie_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnTaglie_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnTouchScreen_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnTouchScreen_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_btnVenditaABanco_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_btnVenditaABanco_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_calendar_document_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_calendar_document_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_calendar_document_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_calendar_document_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_calendar_document_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_calendar_document_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_calendar_document_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_calendar_document_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_cambiaColore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_cambiaColore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_camera_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_camera_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_cancel_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_cancel_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_cancel_production_order_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_cancel_production_order_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_car_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_car_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_car_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_car_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_car_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_car_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_car_insurance_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_car_insurance_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_car_theft_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_car_theft_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_carpool_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_carpool_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_Cartella_Bianco_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_Cartella_Bianco_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_cash_euro_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_cash_euro_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_cash_register_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_cash_register_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_celeste_info_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_celeste_info_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_chart_bar_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_chart_bar_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_chart_bar_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_chart_bar_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_check_book_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_check_book_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_check_document_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_check_document_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_checked_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_checked_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_checked_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_checked_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_checked_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_checked_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_checkmark_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_checkmark_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_checkmark_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_checkmark_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_checkmark_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_checkmark_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_clear_symbol_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_clear_symbol_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_clienti_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_clienti_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_clock_settings_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_clock_settings_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_close_32px_bianco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_close_32px_bianco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_close_window_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_close_window_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_close_window_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_close_window_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_close_window_32px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_close_window_32px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_cloud_sync_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_cloud_sync_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_coloreDefault() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_coloreDefault", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_computers_connecting_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_computers_connecting_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_connected_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_connected_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_contabilità_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_contabilità_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_contacts_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_contacts_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_copy_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_copy_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_create_order_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_create_order_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_customer_100px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_customer_100px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_customer_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_customer_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_customer_support_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_customer_support_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_dashboard_layout_24_azzurropx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_dashboard_layout_24_azzurropx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_dashboard_layout_24_biancopx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_dashboard_layout_24_biancopx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_data_backup_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_data_backup_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_data_backup_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_data_backup_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_data_backup_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_data_backup_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_database_backup_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_database_backup_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_database_daily_export_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_database_daily_export_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_database_import_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_database_import_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_database_restore_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_database_restore_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_database_view_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_database_view_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_day_off_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_day_off_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_decrease_32_black() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_decrease_32_black", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_decrease_32_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_decrease_32_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_Del_in_Doc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_Del_in_Doc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_del_logo_waste_16px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_del_logo_waste_16px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_del_subtract_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_del_subtract_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_delete_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_delete_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_delete_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_delete_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_delete_database_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_delete_database_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_delete_row_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_delete_row_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_delete_row_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_delete_row_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_DeleteCar_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_DeleteCar_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_deposit_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_deposit_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_dividends_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_dividends_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_doc_clienti_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_doc_clienti_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_doc_fornitori_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_doc_fornitori_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_docclienti_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_docclienti_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_docfornitori_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_docfornitori_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_document_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_document_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_document_delivery_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_document_delivery_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_document_delivery_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_document_delivery_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_down_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_down_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_downloads_32_yellowpx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_downloads_32_yellowpx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_downloads_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_downloads_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_downloads_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_downloads_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_downloads_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_downloads_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_duplicate_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_duplicate_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_e_commerce_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_e-commerce_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_edit_Bianco_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_edit_Bianco_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_edit_calendar_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_edit_calendar_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_edit_file_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_edit_file_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_edit_product_Panel40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_edit_product_Panel40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_edit_property_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_edit_property_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_edit_property_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_edit_property_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_edit_user_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_edit_user_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_email_pdf_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_email_pdf_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_ereader_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_ereader_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_EscludiNelDoc_min() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_EscludiNelDoc_min", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_EscludiNelDoc_min1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_EscludiNelDoc_min1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_estimate_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_estimate_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_estimates_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_estimates_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_excel_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_excel_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_exclusive_product_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_exclusive_product_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_exit_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_exit_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_exit_22px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_exit_22px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_exit_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_exit_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_exit_25px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_exit_25px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_export_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_export_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_file_genDoc_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_file_genDoc_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_file_invoice_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_file_invoice_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_file_invoice_dollar_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_file_invoice_dollar_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_file_preview_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_file_preview_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_file_preview_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_file_preview_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_filing_cabinet_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_filing_cabinet_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_folder_settings_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_folder_settings_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_graph_24_azzurropx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_graph_24_azzurropx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_graph_24_biancopx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_graph_24_biancopx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_group_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_group_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_handshake_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_handshake_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_hibernate_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_hibernate_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_idea_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_idea_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_idea_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_idea_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_import_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_import_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_in_transit_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_in_transit_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_InforPerAcquisto_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_InforPerAcquisto_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_insert_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_insert_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_insert_button_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_insert_button_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_internet_of_things_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_internet_of_things_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_inventory_flow_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_inventory_flow_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_invoice_paid_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_invoice_paid_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_invoice_paid_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_invoice_paid_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_itinerary_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_itinerary_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_Key_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_Key_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_label_printer_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_label_printer_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_list_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_list_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_logo_add_16px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_logo_add_16px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_low_price_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_low_price_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_mail_account_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_mail_account_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_mail_account_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_mail_account_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_mail_configuration_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_mail_configuration_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_maintenance_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_maintenance_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_management_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_management_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_maximize_window_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_maximize_window_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_meeting_time_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_meeting_time_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_Memo_Bianco_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_Memo_Bianco_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_menu_32px_bianco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_menu_32px_bianco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_message_settings_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_message_settings_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_microsoft_excel_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_microsoft_excel_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_microsoft_excel_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_microsoft_excel_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_microsoft_excel_64px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_microsoft_excel_64px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_minimize_window_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_minimize_window_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_minus_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_minus_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_money_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_money_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_money_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_money_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_money_circulation_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_money_circulation_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_money_circulation_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_money_circulation_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_move_stock_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_move_stock_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_movimenta_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_movimenta_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_natural_user_interface_2_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_natural_user_interface_2_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_natural_user_interface_2_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_natural_user_interface_2_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_new_clienti_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_new_clienti_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_new_copy_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_new_copy_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_new_copy_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_new_copy_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_new_copy_32px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_new_copy_32px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_new_copy_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_new_copy_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_no_camera_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_no_camera_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_note_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_note_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_note_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_note_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_online_support_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_online_support_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_opened_folder_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_opened_folder_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_pagamenti_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_pagamenti_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_path_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_path_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_payment_history_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_payment_history_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_pdf_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_pdf_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_piston_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_piston_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_piston_96px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_piston_96px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_piston_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_piston_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_preferiti_24_azzurropx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_preferiti_24_azzurropx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_preferiti_24_biancopx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_preferiti_24_biancopx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_print_file_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_print_file_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_product_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_product_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_product_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_product_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_product_32px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_product_32px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_purchase_order_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_purchase_order_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_question_mark_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_question_mark_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_refresh_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_refresh_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_registration_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_registration_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_request_service_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_request_service_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_reset_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_reset_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_return_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_return_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_return_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_return_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_sale_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_sale_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_sales_performance_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_sales_performance_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_save_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_save_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_save_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_save_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_save_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_save_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_save_close_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_save_close_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_save_close_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_save_close_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_scanner_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_scanner_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_scroll_down_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_scroll_down_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_scroll_down_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_scroll_down_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_scroll_up_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_scroll_up_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_scroll_up_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_scroll_up_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_search_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_search_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_search_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_search_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_search_in_list_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_search_in_list_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_search_in_list_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_search_in_list_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_search_in_list_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_search_in_list_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_send_email_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_send_email_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_send_file_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_send_file_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_services_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_services_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_services_white_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_services_white_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_settings_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_settings_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_settings_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_settings_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_settings_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_settings_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_settings_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_settings_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_shop_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_shop_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_shop_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_shop_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_shopify_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_shopify_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_shutdown_32_bianco_px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_shutdown_32_bianco_px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_shutdown_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_shutdown_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_shutdown_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_shutdown_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_sk_intervento_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_sk_intervento_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_sort_down_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_sort_down_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_supplier_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_supplier_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_sync_settings_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_sync_settings_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_synchronize_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_synchronize_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_table_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_table_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_table_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_table_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_table_properties_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_table_properties_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_time_limit_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_time_limit_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_time_limit_32px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_time_limit_32px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_todo_list_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_todo_list_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_traffic_jam_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_traffic_jam_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_trash_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_trash_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_trash_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_trash_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_trash_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_trash_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_travel_document_50px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_travel_document_50px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_up_20px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_up_20px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_upload_to_the_cloud_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_upload_to_the_cloud_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_upload_to_the_cloud_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_upload_to_the_cloud_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_user_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_user_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_user_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_user_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_user_manual_30px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_user_manual_30px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_user_manual_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_user_manual_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_utilità_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_utilità_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_verified_account_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_verified_account_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_view_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_view_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_viewallegato32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_viewallegato32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_viewallegato321() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_viewallegato321", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_warehouse_64px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_warehouse_64px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_webservice_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_webservice_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_website_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_website_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_ask_question_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_ask_question_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_calculator_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_calculator_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_docEntrata_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_docEntrata_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_docEntrata_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_docEntrata_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_docUscita_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_docUscita_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_docUscita_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_docUscita_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_down_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_down_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_import_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_import_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_info_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_info_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_mail_account_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_mail_account_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_mail_account_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_mail_account_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_more_info_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_more_info_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_natural_user_interface_2_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_natural_user_interface_2_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_product_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_product_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_settings_22px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_settings_22px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_spostaGiu_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_spostaGiu_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_white_synchronize_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_white_synchronize_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10_xml_transformer_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10_xml_transformer_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10add_doc_down_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10add_doc_down_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10add_download_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10add_download_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10Archiviodoc_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10Archiviodoc_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10calendar_document_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10calendar_document_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10car_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10car_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10email_send_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10email_send_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10import_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10import_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10key_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10key_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10menu_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10menu_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10menu_40px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10menu_40px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10minus_25px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10minus_25px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10minus_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10minus_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10minus_Bianco32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10minus_Bianco32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10pdf_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10pdf_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10pdf_32px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10pdf_32px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10plus___32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10plus_+_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10print_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10print_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10reset_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10reset_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10search_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10search_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10settings_32Whitepx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10settings_32Whitepx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property w10table_panel_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10table_panel_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property whatsapp_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("whatsapp_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wi10_key_40px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wi10_key_40px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wi10_order_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wi10_order_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wi10clock_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wi10clock_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property win10_exit_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("win10_exit_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property YouTube_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YouTube_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
