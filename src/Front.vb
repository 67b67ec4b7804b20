' Defines the Front page theme that ASP.NET applies to pages. It reports the theme's root folder,
' an empty control-skin table and the ordered list of style sheets to link. A separate factory
' class exposes a shared method that returns a new Front instance on each call.
Option Strict On
Option Explicit On

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
Public Class Front
    Inherits System.Web.UI.PageTheme

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New() 
        ' Eighteen app-relative paths, linked in this order. Later sheets win over earlier ones at
        ' equal specificity, so reordering changes the look.
        Me.__linkedStyleSheets = New String(17) {"~/App_Themes/Front/css/animate.css", "~/App_Themes/Front/css/bootstrap.css", "~/App_Themes/Front/css/bootstrap-progressbar-3.3.4.css", "~/App_Themes/Front/css/font-awesome.css", "~/App_Themes/Front/css/jquery.fancybox.css", "~/App_Themes/Front/css/slick.css", "~/App_Themes/Front/css/style.css", "~/App_Themes/Front/css/theme-color/bridge-theme.css", "~/App_Themes/Front/css/theme-color/dark-red-theme.css", "~/App_Themes/Front/css/theme-color/default-theme.css", "~/App_Themes/Front/css/theme-color/fountain-blue-theme.css", "~/App_Themes/Front/css/theme-color/green-theme.css", "~/App_Themes/Front/css/theme-color/lite-blue-theme.css", "~/App_Themes/Front/css/theme-color/orange-theme.css", "~/App_Themes/Front/css/theme-color/pink-theme.css", "~/App_Themes/Front/css/theme-color/purple-theme.css", "~/App_Themes/Front/css/theme-color/red-theme.css", "~/App_Themes/Front/css/tsc_pagination.css"}
        If (Not Global.ASP.Front.__initialized) Then
            Global.ASP.Front.__initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Created with capacity zero and never filled here, so the theme applies no control skins.
    ''' ControlSkins returns this same instance.
    ''' </summary>
    Private __controlSkins As System.Collections.Specialized.HybridDictionary =  New  System.Collections.Specialized.HybridDictionary(0)

    Private __linkedStyleSheets As String()

    ''' <summary>
    ''' Shared, so the first construction sets it for every later instance in the application
    ''' domain.
    ''' </summary>
    Private Shared __initialized As Boolean

    ' Properties
    Protected Overrides ReadOnly Property AppRelativeTemplateSourceDirectory() As String
        Get
            ' Must match the folder prefix used in the style sheet paths.
            Return "~/App_Themes/Front/"
        End Get
    End Property


    Protected Overrides ReadOnly Property ControlSkins() As System.Collections.IDictionary
        Get
            Return Me.__controlSkins
        End Get
    End Property

    Protected Overrides ReadOnly Property LinkedStyleSheets() As String()
        Get
            Return Me.__linkedStyleSheets
        End Get
    End Property

 
End Class

End Namespace

Namespace __ASP
Friend Class FastObjectFactory_app_theme_front

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns the new theme typed as Object, so callers must cast it.
    ''' </summary>
    Public Shared Function Create_ASP_Front() As Object
        Return  New ASP.Front
    End Function

End Class
End Namespace
