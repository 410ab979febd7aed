' Stand-in for AxSHDocVw.AxWebBrowser, the ActiveX wrapper of Internet Explorer's web-browser
' control, which can't be had here. It fetches and renders nothing: a navigation raises
' BeforeNavigate2, NavigateComplete2 and DocumentComplete, keeps a history for back and forward,
' and the control shows the address it is at.
Namespace Global.AxSHDocVw

    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event BeforeNavigate2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
        Public Event NavigateComplete2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)
        Public Event DocumentComplete(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)
        Public Event UpdatePageStatus(ByVal sender As Object, ByVal e As DWebBrowserEvents2_UpdatePageStatusEvent)

        Private mstrHistory As New ArrayList
        Private mintHistoryIndex As Integer = -1
        Private mobjDocument As mshtml.HTMLDocumentClass
        Private mobjOcxState As AxHost.State

        Public Sub New()
            MyBase.New()
            Me.BackColor = Color.White
        End Sub

        Public Property OcxState() As AxHost.State
            Get
                Return mobjOcxState
            End Get
            Set(ByVal Value As AxHost.State)
                mobjOcxState = Value
            End Set
        End Property

        Public ReadOnly Property LocationURL() As String
            Get
                If mintHistoryIndex = -1 Then
                    Return ""
                End If
                Return CStr(mstrHistory(mintHistoryIndex))
            End Get
        End Property

        Public ReadOnly Property Document() As Object
            Get
                Return mobjDocument
            End Get
        End Property

        Public Sub Navigate(ByVal URL As String)
            ' 進む履歴は新しい移動で消える
            mstrHistory.RemoveRange(mintHistoryIndex + 1, mstrHistory.Count - mintHistoryIndex - 1)
            mstrHistory.Add(URL)
            GoToHistory(mstrHistory.Count - 1)
        End Sub

        Public Sub GoBack()
            GoToHistory(mintHistoryIndex - 1)
        End Sub

        Public Sub GoForward()
            GoToHistory(mintHistoryIndex + 1)
        End Sub

        Public Sub GoHome()
            Navigate("about:blank")
        End Sub

        ''' <summary>
        ''' Does nothing here, while the real control stops a page load in progress.
        ''' </summary>
        Public Sub [Stop]()
            ' 読み込むものがないので止めるものもない
        End Sub

        Public Sub Refresh2()
            Invalidate()
        End Sub

        Private Sub GoToHistory(ByVal intIndex As Integer)
            If intIndex < 0 Or intIndex >= mstrHistory.Count Then
                Throw New InvalidOperationException("履歴がありません")
            End If
            RaiseEvent BeforeNavigate2(Me, New DWebBrowserEvents2_BeforeNavigate2Event)
            mintHistoryIndex = intIndex
            ' 最初の移動が終わるまで Document は Nothing
            If mobjDocument Is Nothing Then
                mobjDocument = New mshtml.HTMLDocumentClass(Me)
            End If
            RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event(Me))
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, LocationURL, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

    ''' <summary>
    ''' Holds no URL or Cancel field, unlike the real event arguments, so a handler here can neither
    ''' read the target nor cancel the navigation.
    ''' </summary>
    Public Class DWebBrowserEvents2_BeforeNavigate2Event
    End Class

    Public Class DWebBrowserEvents2_NavigateComplete2Event
        Public pDisp As Object

        Public Sub New(ByVal pDisp As Object)
            Me.pDisp = pDisp
        End Sub
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
    End Class

    Public Class DWebBrowserEvents2_NavigateErrorEvent
    End Class

    Public Class DWebBrowserEvents2_UpdatePageStatusEvent
    End Class

End Namespace
