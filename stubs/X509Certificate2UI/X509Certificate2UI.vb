' Stand-in for the Windows certificate dialog (X509Certificate2UI in System.Security), which Mono
' does not implement: it shows the certificate's main fields in a message box.
Imports System.Windows.Forms

Namespace Global.System.Security.Cryptography.X509Certificates

    Public NotInheritable Class X509Certificate2UI

        Public Shared Sub DisplayCertificate(ByVal certificate As X509Certificate2)
            MessageBox.Show("Emitido para: " & certificate.Subject & Environment.NewLine &
                            "Emitido por: " & certificate.Issuer & Environment.NewLine &
                            "Válido desde " & certificate.NotBefore.ToString() & " hasta " & certificate.NotAfter.ToString() & Environment.NewLine &
                            "Número de serie: " & certificate.SerialNumber & Environment.NewLine &
                            "Huella digital: " & certificate.Thumbprint, "Certificado")
        End Sub

    End Class

End Namespace
