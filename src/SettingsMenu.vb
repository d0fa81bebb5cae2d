' On load, declares a 120-DPI design baseline so the form scales to the display's DPI.
Imports System

Public Class SettingsMenu

    Private Sub SettingsMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    End Sub
End Class
