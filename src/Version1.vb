''' <summary>
''' Shows the application's product version in the label when this form loads.
''' </summary>
Public Class Version1

    Private Sub Version1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelVersionNo.Text = "Version " & Application.ProductVersion
    End Sub

End Class
