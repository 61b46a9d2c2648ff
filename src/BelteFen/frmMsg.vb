''' <summary>
''' Shows a message on a two-tone blue gradient and uses it as the window title. Each paint fills
''' the top half and bottom half with separate gradients, then draws the message roughly centred in
''' white; any close request made while Alt is held is cancelled.
''' </summary>
Public Class frmMsg

    ''' <summary>
    ''' Read again on every paint, so changes show after the next redraw.
    ''' </summary>
    Public MSGT As String = "正在执行操作,请稍候..."

    Private Sub frmMsg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If (Control.ModifierKeys And Keys.Alt) = Keys.Alt Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmMsg_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim p As PointF = New PointF(0, 0)
        Dim p1 As PointF = New PointF(0, Me.Height / 2)
        Dim brush As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(p, p1, Color.LightBlue, Color.RoyalBlue)
        e.Graphics.FillRectangle(brush, 0, 0, Me.Width, CSng(Me.Height / 2))
        brush.Dispose()
        p = New PointF(0, 0)
        p1 = New PointF(0, Me.Height / 2 + 1)
        brush = New System.Drawing.Drawing2D.LinearGradientBrush(p, p1, Color.Navy, Color.RoyalBlue)
        ' Starts one pixel above the middle and is one pixel taller, overlapping the top band;
        ' with Height 100 it covers y 49 to 100.
        e.Graphics.FillRectangle(brush, 0, CSng(Me.Height / 2 - 1), Me.Width, CSng(Me.Height / 2 + 1))
        brush.Dispose()
        Dim f As Font = New Font("宋体", 12)
        ' Centring treats each character as one font-height wide; ten characters at height 16
        ' start 80 pixels left of centre.
        e.Graphics.DrawString(MSGT, f, Brushes.White, Me.Width / 2 - (MSGT.Length * f.Height / 2), Me.Height / 2 - (f.Height / 2))
        f.Dispose()
    End Sub

    Private Sub frmMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = MSGT
    End Sub
End Class
