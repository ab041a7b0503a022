Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Třída prostředku se silnými typy pro vyhledávání přeložených řetězců apod.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Vrací ukládanou instanci ResourceManager použitou touto třídou.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("elbeVio.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Přepíše vlastnost CurrentUICulture aktuálního vlákna pro všechna
        '''  vyhledání prostředků pomocí této třídy prostředků se silnými typy.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _next() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_next", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property activation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("activation", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property add16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property addfavorite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addfavorite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property addmenu_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addmenu_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property addmenu16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addmenu16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property addrating() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addrating", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property balance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("balance", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btn_donateCC_LG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_donateCC_LG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property buy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("buy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property calculation_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calculation_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property callendar_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("callendar_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cancelsearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancelsearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property changecount_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("changecount_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property check() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("check", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property comment16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("comment16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property comments_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("comments_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property copyclipboard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("copyclipboard", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property critical48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("critical48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property databasebackuprestore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("databasebackuprestore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property discusion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("discusion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property donate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("donate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Down_Black() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Down_Black", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property downloadpackages() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("downloadpackages", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property downloadpanel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("downloadpanel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edit_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edit16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edits_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edits_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edits16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edits16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FActivate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FActivate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FActivate_BuyAct_CZ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FActivate_BuyAct_CZ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FActivate_BuyAct_SK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FActivate_BuyAct_SK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FAlcoholTest() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FAlcoholTest", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property favorite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("favorite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FBMI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FBMI", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FConvertRecipet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FConvertRecipet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FConvertUnit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FConvertUnit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FEcka() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FEcka", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FEditRecipes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FEditRecipes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FEdits() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FEdits", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FImportRecipes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FImportRecipes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_dificulty() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_dificulty", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_favorite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_favorite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_item1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_item1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_item2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_item2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_item3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_item3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_lastdownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_lastdownload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_rating() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_rating", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_recipe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_recipe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_recipe1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_recipe1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_search", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_tag() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_tag", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_time() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_time", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FSearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property go() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("go", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property info() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property information() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("information", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ko2link() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ko2link", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property kolink() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kolink", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("left", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logo2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mail_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mail_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property main_callendar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("main_callendar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property main_shoppingcart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("main_shoppingcart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property main_tools() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("main_tools", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mobile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mobile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property new_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property new16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property noshowdownloaded() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("noshowdownloaded", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property null() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("null", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ok2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ok2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ok48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ok48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property oklink() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("oklink", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property open1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property openfolder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("openfolder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property picture() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("picture", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property picturedelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("picturedelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pictures() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pictures", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property print_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rating_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rating_off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rating_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rating_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rating_select() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rating_select", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property reload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property removefavorite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("removefavorite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("right", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property screen_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("screen_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property searchall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("searchall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property selectall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("selectall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property shoping() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("shoping", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property shoppinglist_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("shoppinglist_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property show16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("show16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property star16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("star16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.String.
        '''</summary>
        Friend ReadOnly Property StatisticsBody() As String
            Get
                Return ResourceManager.GetString("StatisticsBody", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property timer_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("timer_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property title() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("title", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ui_check_box() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ui_check_box", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ui_check_box_mix() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ui_check_box_mix", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ui_check_box_uncheck() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ui_check_box_uncheck", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property unselectall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("unselectall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property uploadpackages() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uploadpackages", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property www_page() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("www_page", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zoomin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoomin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá přeloženou místní prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zoomout() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoomout", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
