Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Třída prostředku silného typu pro vyhledání řetězců atd. s parametry národního prostředí atd.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Vrací instanci ResourceManager použitou touto třídou.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Daldelin.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Přepíše vlastnost CurrentUICulture aktuálního vlákna pro všechna
        '''  vyhledávání prostředků pomocí této třídy prostředků silného typu.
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
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Caldario_bez_pozadi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Caldario_bez_pozadi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný řetězec.
        '''</summary>
        Friend ReadOnly Property email2() As String
            Get
                Return ResourceManager.GetString("email2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný řetězec.
        '''</summary>
        Friend ReadOnly Property email4() As String
            Get
                Return ResourceManager.GetString("email4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný řetězec.
        '''</summary>
        Friend ReadOnly Property email5() As String
            Get
                Return ResourceManager.GetString("email5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("file", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property lock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný řetězec.
        '''</summary>
        Friend ReadOnly Property mail1() As String
            Get
                Return ResourceManager.GetString("mail1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property minimalizovat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minimalizovat", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property minimalizovat_MYS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minimalizovat_MYS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property otaznik() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("otaznik", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property otaznik_MYS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("otaznik_MYS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pozadi_Scrol2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pozadi_Scrol2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pozadi_Scroll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pozadi_Scroll", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pozadi_Scroll1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pozadi_Scroll1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Vyhledá zlokalizovaný prostředek typu System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zavrit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zavrit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
