''' <summary>
''' Never shown: gettextheight measures report text with the font of its Label1.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class textsize
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label1.Name = "Label1"
        Me.Controls.Add(Me.Label1)
        Me.Name = "textsize"
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
