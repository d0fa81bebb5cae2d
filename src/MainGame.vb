' Applies DPI scaling on load, then each mouse click on the form adds one to count and shows the
' total in Label1.
Imports System

Public Class MainGame
    Dim count As Integer = 0

    Private Sub MainGame_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    End Sub

    Private Sub MainGame_MouseClick(sender As Object, e As MouseEventArgs) Handles MyBase.MouseClick
        count = count + 1
        ' The Integer converts implicitly to text, so the third click shows "3".
        Label1.Text = count
    End Sub

End Class
