''' <summary>
''' Buttons are declared in the designer partial.
''' </summary>
Public Class Form1
''' <summary>
''' Bound to the prev button by Handles, whatever the method's name.
''' </summary>
Private Sub Button1_Click(sender As Object, e As EventArgs) Handles prev.Click
	

End Sub
End Class
