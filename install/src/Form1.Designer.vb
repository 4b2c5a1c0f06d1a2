<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.[next] = New System.Windows.Forms.Button
        Me.prev = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'next
        '
        Me.[next].Location = New System.Drawing.Point(116, 222)
        Me.[next].Name = "next"
        Me.[next].Size = New System.Drawing.Size(96, 33)
        Me.[next].TabIndex = 0
        Me.[next].Text = "Next >"
        Me.[next].UseVisualStyleBackColor = True
        '
        'prev
        '
        Me.prev.Location = New System.Drawing.Point(14, 222)
        Me.prev.Name = "prev"
        Me.prev.Size = New System.Drawing.Size(96, 33)
        Me.prev.TabIndex = 1
        Me.prev.Text = "< Prev"
        Me.prev.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(283, 276)
        Me.Controls.Add(Me.prev)
        Me.Controls.Add(Me.[next])
        Me.Name = "Form1"
        Me.ResumeLayout(False)

    End Sub
	Private WithEvents [next] As System.Windows.Forms.Button
Private WithEvents prev As System.Windows.Forms.Button

End Class
