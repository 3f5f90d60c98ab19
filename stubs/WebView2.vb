' Stand-in for the Microsoft Edge WebView2 control (Microsoft.Web.WebView2.WinForms / .Core). The
' served package compiles but cannot run here (its native loader is Windows-only), and the browser
' engine is a renderer, which is not rebuilt: this control completes initialization and raises
' NavigationStarting / NavigationCompleted for the address it is given, without rendering the page
' (it shows the address as text). Only the members the runtime calls are here.
Imports System.Threading.Tasks

Namespace Microsoft.Web.WebView2.Core

    Public Class CoreWebView2Environment
        Public Shared Function CreateAsync(Optional browserExecutableFolder As String = Nothing, Optional userDataFolder As String = Nothing) As Task(Of CoreWebView2Environment)
            Return Task.FromResult(New CoreWebView2Environment())
        End Function
    End Class

    Public Class CoreWebView2Settings
        Public Property AreDefaultScriptDialogsEnabled As Boolean = True
    End Class

    Public Class CoreWebView2
        Public ReadOnly Property Settings As New CoreWebView2Settings
    End Class

    Public Class CoreWebView2InitializationCompletedEventArgs
        Inherits EventArgs
        Public ReadOnly Property IsSuccess As Boolean
        Public ReadOnly Property InitializationException As Exception

        Friend Sub New(exception As Exception)
            IsSuccess = exception Is Nothing
            InitializationException = exception
        End Sub
    End Class

    Public Class CoreWebView2NavigationStartingEventArgs
        Inherits EventArgs
        Public ReadOnly Property Uri As String

        Friend Sub New(uri As String)
            Me.Uri = uri
        End Sub
    End Class

    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs
        Public ReadOnly Property IsSuccess As Boolean

        Friend Sub New(isSuccess As Boolean)
            Me.IsSuccess = isSuccess
        End Sub
    End Class

End Namespace

Namespace Microsoft.Web.WebView2.WinForms

    Public Class WebView2
        Inherits Control

        Private _source As Uri

        Public Event CoreWebView2InitializationCompleted As EventHandler(Of Core.CoreWebView2InitializationCompletedEventArgs)
        Public Event NavigationStarting As EventHandler(Of Core.CoreWebView2NavigationStartingEventArgs)
        Public Event NavigationCompleted As EventHandler(Of Core.CoreWebView2NavigationCompletedEventArgs)

        Public Property CoreWebView2 As Core.CoreWebView2

        Public Function EnsureCoreWebView2Async(Optional environment As Core.CoreWebView2Environment = Nothing) As Task
            If CoreWebView2 Is Nothing Then
                CoreWebView2 = New Core.CoreWebView2()
                If _source Is Nothing Then _source = New Uri("about:blank")
                RaiseEvent CoreWebView2InitializationCompleted(Me, New Core.CoreWebView2InitializationCompletedEventArgs(Nothing))
                If _source.AbsoluteUri <> "about:blank" Then Navigate(_source)
            End If
            Return Task.CompletedTask
        End Function

        ''' <summary>The page address. Setting it navigates once the control is initialized.</summary>
        Public Property Source As Uri
            Get
                Return _source
            End Get
            Set(value As Uri)
                _source = value
                If CoreWebView2 IsNot Nothing AndAlso value IsNot Nothing Then Navigate(value)
            End Set
        End Property

        Private Sub Navigate(address As Uri)
            RaiseEvent NavigationStarting(Me, New Core.CoreWebView2NavigationStartingEventArgs(address.AbsoluteUri))
            Text = address.AbsoluteUri
            Invalidate()
            Dim found As Boolean = Not address.IsFile OrElse IO.File.Exists(address.LocalPath)
            RaiseEvent NavigationCompleted(Me, New Core.CoreWebView2NavigationCompletedEventArgs(found))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak)
        End Sub
    End Class

End Namespace
