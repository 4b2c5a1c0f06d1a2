''' <summary>
''' Form class that attaches a handler to the prev control's Click event.
''' </summary>
Public Class Form1
Private Sub prev_Click(sender As Object, e As EventArgs) Handles prev.Click
	

End Sub
End Class
