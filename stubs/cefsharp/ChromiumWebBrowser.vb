' Stand-in for CefSharp.WinForms (ChromiumWebBrowser), because CefSharp is not served and needs Chromium's
' native renderer, which Mono cannot load. 002_VELDATO (考勤位置異常清單) only creates a browser for an
' address and docks it in a panel; this plain control keeps that address and draws it as text.

Namespace CefSharp

    ' The request context the constructor takes; the code passes Nothing.
    Public Interface IRequestContext
    End Interface

End Namespace

Namespace CefSharp.WinForms

    Public Class ChromiumWebBrowser
        Inherits Control

        Private _address As String

        Public Sub New(Optional address As String = "", Optional requestContext As IRequestContext = Nothing)
            _address = address
            BackColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        ' The address the browser was given.
        Public ReadOnly Property Address As String
            Get
                Return _address
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, If(_address, ""), Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix Or TextFormatFlags.Left Or TextFormatFlags.Top)
        End Sub
    End Class

End Namespace
