Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  指定されたカルチャに対してローカライズされていない、型指定された文字列などを検索するための、
    '''  ResourceManager オブジェクトを返します。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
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

        Friend ReadOnly Property _End() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("End", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hyouji1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hyouji1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hyouji2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hyouji2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hyouji3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hyouji3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jyuni9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jyuni9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SETUP1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SETUP1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 初期挿入() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("初期挿入", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
