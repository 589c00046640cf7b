Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("hexiamonds.Resources", GetType(Resources).Assembly)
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
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property elmLine0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("elmLine0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property elmLine1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("elmLine1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property elmLine2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("elmLine2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property library1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("library1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property library2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("library2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to pentiamonds\file\pentIA_00/class_
        '''</summary>
        Friend ReadOnly Property pentIA_file() As String
            Get
                Return ResourceManager.GetString("pentIA_file", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to ＰＥＮＴＩＡＭＯＮＤＳ
        '''</summary>
        Friend ReadOnly Property pentIA_title_for_all() As String
            Get
                Return ResourceManager.GetString("pentIA_title_for_all", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentIA11_backimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA11_backimage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 9
        '''</summary>
        Friend ReadOnly Property pentIA11_col() As String
            Get
                Return ResourceManager.GetString("pentIA11_col", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 4,6,37,38,41,44,45
        '''</summary>
        Friend ReadOnly Property pentIA11_map() As String
            Get
                Return ResourceManager.GetString("pentIA11_map", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 18,20,30,40,48
        '''</summary>
        Friend ReadOnly Property pentIA11_notused() As String
            Get
                Return ResourceManager.GetString("pentIA11_notused", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 5
        '''</summary>
        Friend ReadOnly Property pentIA11_row() As String
            Get
                Return ResourceManager.GetString("pentIA11_row", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentIA11_symbol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA11_symbol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property pentIA11_symbol1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA11_symbol1", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 青
        '''</summary>
        Friend ReadOnly Property pentIA11_title() As String
            Get
                Return ResourceManager.GetString("pentIA11_title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 1
        '''</summary>
        Friend ReadOnly Property pentIA11_topleft() As String
            Get
                Return ResourceManager.GetString("pentIA11_topleft", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentIA12_backimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA12_backimage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 9
        '''</summary>
        Friend ReadOnly Property pentIA12_col() As String
            Get
                Return ResourceManager.GetString("pentIA12_col", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 1,4,6,9,29,35,41
        '''</summary>
        Friend ReadOnly Property pentIA12_map() As String
            Get
                Return ResourceManager.GetString("pentIA12_map", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 62,66,74,78,80
        '''</summary>
        Friend ReadOnly Property pentIA12_notused() As String
            Get
                Return ResourceManager.GetString("pentIA12_notused", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 5
        '''</summary>
        Friend ReadOnly Property pentIA12_row() As String
            Get
                Return ResourceManager.GetString("pentIA12_row", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentIA12_symbol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA12_symbol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property pentIA12_symbol1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA12_symbol1", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 黒
        '''</summary>
        Friend ReadOnly Property pentIA12_title() As String
            Get
                Return ResourceManager.GetString("pentIA12_title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 1
        '''</summary>
        Friend ReadOnly Property pentIA12_topleft() As String
            Get
                Return ResourceManager.GetString("pentIA12_topleft", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentIA13_backimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA13_backimage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 9
        '''</summary>
        Friend ReadOnly Property pentIA13_col() As String
            Get
                Return ResourceManager.GetString("pentIA13_col", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 12,14,16,29,30,34,35
        '''</summary>
        Friend ReadOnly Property pentIA13_map() As String
            Get
                Return ResourceManager.GetString("pentIA13_map", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 0,8,33,39,57,85,109,111,44,48
        '''</summary>
        Friend ReadOnly Property pentIA13_notused() As String
            Get
                Return ResourceManager.GetString("pentIA13_notused", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 5
        '''</summary>
        Friend ReadOnly Property pentIA13_row() As String
            Get
                Return ResourceManager.GetString("pentIA13_row", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentIA13_symbol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA13_symbol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property pentIA13_symbol1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA13_symbol1", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to ＪＩＧＩＧ
        '''</summary>
        Friend ReadOnly Property pentIA13_title() As String
            Get
                Return ResourceManager.GetString("pentIA13_title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 1
        '''</summary>
        Friend ReadOnly Property pentIA13_topleft() As String
            Get
                Return ResourceManager.GetString("pentIA13_topleft", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentIA14_backimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA14_backimage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 9
        '''</summary>
        Friend ReadOnly Property pentIA14_col() As String
            Get
                Return ResourceManager.GetString("pentIA14_col", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 1,2,3,4,6,7,8,9,10,11,12,16,17,18,19,20,26,27,28,36,37,45,46,54,55,56,62,63,64,65,66,70,71,72
        '''</summary>
        Friend ReadOnly Property pentIA14_map() As String
            Get
                Return ResourceManager.GetString("pentIA14_map", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 0,18,22,40,44,62,66,84,108,110,26,70
        '''</summary>
        Friend ReadOnly Property pentIA14_notused() As String
            Get
                Return ResourceManager.GetString("pentIA14_notused", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 8
        '''</summary>
        Friend ReadOnly Property pentIA14_row() As String
            Get
                Return ResourceManager.GetString("pentIA14_row", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentIA14_symbol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA14_symbol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property pentIA14_symbol1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("pentIA14_symbol1", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 白
        '''</summary>
        Friend ReadOnly Property pentIA14_title() As String
            Get
                Return ResourceManager.GetString("pentIA14_title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 1
        '''</summary>
        Friend ReadOnly Property pentIA14_topleft() As String
            Get
                Return ResourceManager.GetString("pentIA14_topleft", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pentiamond_symbol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pentiamond_symbol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property pentiamond_symbol1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("pentiamond_symbol1", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property tetraMINI01_SYMBOL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetraMINI01_SYMBOL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property vlibrary1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vlibrary1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property vlibrary11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vlibrary11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property vlibrary12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vlibrary12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property vlibrary2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vlibrary2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
