' A stand-in for the Flash Player ActiveX control, which needs COM and is not to be had here.
' It plays nothing: it keeps the loaded movie's path and paints it, placed as AlignMode says.
Namespace AxShockwaveFlashObjects

    Public Class FlashCallEventArgs
        Inherits EventArgs

        ' The text the movie sends out.
        Public ReadOnly request As String

        Public Sub New(ByVal request As String)
            Me.request = request
        End Sub
    End Class

    Public Class AxShockwaveFlash
        Inherits Control

        Private moviePath As String = ""
        Private align As Integer

        Public Event FlashCall As EventHandler(Of FlashCallEventArgs)

        Public Property Movie() As String
            Get
                Return moviePath
            End Get
            Set(ByVal value As String)
                moviePath = value
                Invalidate()
            End Set
        End Property

        ' Bits: 1 left, 2 right, 4 top, 8 bottom; 0 centre.
        Public Property AlignMode() As Integer
            Get
                Return align
            End Get
            Set(ByVal value As Integer)
                align = value
                Invalidate()
            End Set
        End Property

        Public Sub LoadMovie(ByVal layer As Integer, ByVal url As String)
            Movie = url
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim format As New StringFormat()
            format.Alignment = Place(align And 1, align And 2)
            format.LineAlignment = Place(align And 4, align And 8)
            e.Graphics.DrawString(moviePath, Font, Brushes.Black, ClientRectangle, format)
        End Sub

        Private Shared Function Place(ByVal nearBit As Integer, ByVal farBit As Integer) As StringAlignment
            If nearBit <> 0 Then Return StringAlignment.Near
            If farBit <> 0 Then Return StringAlignment.Far
            Return StringAlignment.Center
        End Function
    End Class
End Namespace
