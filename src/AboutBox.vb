''' <summary>
''' About box opened from Ayuda > Acerca de ElnoLor.
''' </summary>
Public NotInheritable Class AboutBox

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
