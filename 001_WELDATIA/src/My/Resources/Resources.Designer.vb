Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  このリソース クラスを使用するすべての検索について、
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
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
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property BELSツリー用ロゴ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BELSツリー用ロゴ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Icon 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property BELS申請ツール() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("BELS申請ツール", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property BELS申請ツールスプラッシュ画像() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BELS申請ツールスプラッシュ画像", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property cancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property DocumentText() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DocumentText", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property fenlanix_logo_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fenlanix_logo_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Icon 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property WELDATIA_Doc() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("WELDATIA_Doc", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Excel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property NewDocument() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewDocument", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pdficon_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pdficon_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Properties() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Properties", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Question() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Question", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SaveDocument() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveDocument", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ZoomIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomIn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ZoomOut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomOut", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 建設_42x36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("建設_42x36", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 建設_変更() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("建設_変更", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 建設_変更_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("建設_変更_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 建設住宅性能評価() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("建設住宅性能評価", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 建設住宅性能評価_Small2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("建設住宅性能評価_Small2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 戸建ツールスプラッシュ画像CAPSNET() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("戸建ツールスプラッシュ画像CAPSNET", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 戸建申請ツールスプラッシュ画像() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("戸建申請ツールスプラッシュ画像", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 申請対象未選択() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("申請対象未選択", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 背景素材_中() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("背景素材_中", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 背景素材_右() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("背景素材_右", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 背景素材_左() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("背景素材_左", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 設計_42x36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("設計_42x36", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 設計_変更() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("設計_変更", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 設計_変更_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("設計_変更_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 設計住宅性能評価() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("設計住宅性能評価", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 設計住宅性能評価_Small2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("設計住宅性能評価_Small2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 長期_42x36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("長期_42x36", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 長期_変更() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("長期_変更", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 長期_変更_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("長期_変更_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 長期優良技術的審査() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("長期優良技術的審査", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型の ローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 長期優良技術的審査_Small2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("長期優良技術的審査_Small2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
