' Stand-in for the report viewer control Microsoft.Web.WebView2.WinForms.WebView2.
' The real control needs the Windows WebView2 runtime, which this machine cannot have. This plain
' control keeps the members FenviNo calls: it holds the page address and zoom factor it is given and
' shows the address of the report file; it does not render HTML or run scripts.
Imports System.ComponentModel
Imports System.Threading.Tasks

Namespace Global.Microsoft.Web.WebView2.WinForms
    Public Class WebView2
        Inherits Control
        Implements ISupportInitialize

        Private SourceUri As Uri
        Private Zoom As Double = 1

        Public Property Source As Uri
            Get
                Return SourceUri
            End Get
            Set(value As Uri)
                SourceUri = value
                Invalidate()
            End Set
        End Property

        Public Property ZoomFactor As Double
            Get
                Return Zoom
            End Get
            Set(value As Double)
                Zoom = value
                Invalidate()
            End Set
        End Property

        Public Property DefaultBackgroundColor As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property AllowExternalDrop As Boolean
        Public Property CreationProperties As Object

        Public Sub Reload()
            Invalidate()
        End Sub

        ' Scripts cannot run without a browser engine: the call completes without a result.
        Public Function ExecuteScriptAsync(script As String) As Task(Of String)
            Return Task.FromResult(Of String)(Nothing)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If SourceUri IsNot Nothing Then
                e.Graphics.DrawString(SourceUri.LocalPath, Font, Brushes.Black, 4, 4)
            End If
        End Sub
    End Class
End Namespace

Namespace Global.Microsoft.Web.WebView2.Core
End Namespace
