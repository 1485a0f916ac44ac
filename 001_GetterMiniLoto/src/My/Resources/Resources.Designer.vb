Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("GetterMiniLoto.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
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
        
        Friend ReadOnly Property BacknumberURL() As String
            Get
                Return ResourceManager.GetString("BacknumberURL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BaseURL() As String
            Get
                Return ResourceManager.GetString("BaseURL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DataFileName() As String
            Get
                Return ResourceManager.GetString("DataFileName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ExLayoutPage() As String
            Get
                Return ResourceManager.GetString("ExLayoutPage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ExLayoutPage2() As String
            Get
                Return ResourceManager.GetString("ExLayoutPage2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FirstLotteryDay() As String
            Get
                Return ResourceManager.GetString("FirstLotteryDay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LatestFileName() As String
            Get
                Return ResourceManager.GetString("LatestFileName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LayoutChgStage() As String
            Get
                Return ResourceManager.GetString("LayoutChgStage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LayoutChgStage2() As String
            Get
                Return ResourceManager.GetString("LayoutChgStage2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property logo_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo_l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property MailSetupFileName() As String
            Get
                Return ResourceManager.GetString("MailSetupFileName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OldLayoutPage() As String
            Get
                Return ResourceManager.GetString("OldLayoutPage", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
