' Applies DPI scaling on load, opens MainGame once this form is first shown, and increments cot on
' every timer tick and click.
Imports System
Public Class Form1
    Dim cot As Integer = 0
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        ' DateTime.Now.Millisecond ranges 0 to 999, so the interval becomes 1 to 999 ms; at
        ' exactly .000 Math.Max lifts 0 to 1.
        Timer.Interval = Math.Max(1, DateTime.Now.Millisecond)
    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MainGame.Show()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        cot = cot + 1
    End Sub

    ''' <summary>
    ''' One mouse click raises both MouseClick and Click, so cot goes up by two.
    ''' </summary>
    Private Sub Form1_MouseClick(sender As Object, e As MouseEventArgs) Handles MyBase.MouseClick
        cot = cot + 1
    End Sub

    Private Sub Form1_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        cot = cot + 1
    End Sub

End Class
