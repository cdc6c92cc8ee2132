Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports Org.BouncyCastle.Cms
Imports System.Security.Cryptography.X509Certificates
Imports Org.BouncyCastle.Asn1.Cms
Imports Org.BouncyCastle.Asn1
Imports Org.BouncyCastle.Tsp
Imports System.Security.Cryptography.Pkcs
Imports System.Windows.Forms
Imports Org.BouncyCastle.Asn1.Ess
Imports Org.BouncyCastle.Asn1.Pkcs
Imports Org.BouncyCastle.X509
Imports Org.BouncyCastle.Asn1.Tsp
Imports Org.BouncyCastle.Crypto
Public Class Seguridad

#Region " Verificacion de certificados "

#End Region

    ''' <summary>
    ''' Reads a time-stamp first as a bare CMS token and, if that fails, as a full time-stamp
    ''' response. Results come back through the ByRef arguments. certMS is replaced by a new
    ''' instance holding the signer's certificate.
    ''' </summary>
    Public Function obtenerInfoSello(ByRef contenidoSello As Byte(), ByRef timeS As TimeStampResponse, ByRef certificado As Org.BouncyCastle.X509.X509Certificate, ByRef certMS As System.Security.Cryptography.X509Certificates.X509Certificate2, ByRef selloInfo As Org.BouncyCastle.Asn1.Tsp.TstInfo, ByRef cadenaError As String, ByRef ChainVerify As Boolean) As MainForm.Informacion

        Dim listaCertificadosMD As New ArrayList
        Dim certificadoMD As X509Certificate2
        Dim indiceListaMD As Integer


        Try

            ' The token's encapsulated content is the DER-encoded TstInfo. Any exception in this
            ' block, such as input that is a response rather than a token, falls through to the
            ' response path in the Catch.
            Dim cms As New Org.BouncyCastle.Cms.CmsSignedData(Org.BouncyCastle.Asn1.Cms.ContentInfo.GetInstance(Asn1Object.FromByteArray(contenidoSello)))
            Dim tstInfoCodificado As Byte() = CType(cms.SignedContent.GetContent(), Byte())
            selloInfo = TstInfo.GetInstance(Asn1Object.FromByteArray(tstInfoCodificado))

            Dim certificados As Org.BouncyCastle.X509.Store.IX509Store = cms.GetCertificates("Collection")

            Dim signers As Org.BouncyCastle.Cms.SignerInformationStore = cms.GetSignerInfos()

            Dim certificadosListas As System.Collections.ICollection
            Dim enumCertificados As System.Collections.IEnumerator
            Dim signer As SignerInformation

            certificado = Nothing
            ' The first signer whose certificate verifies is kept. A False from Verify clears
            ' certificado and the next signer is tried, but an exception ends the search as an
            ' invalid stamp.
            For Each signer In signers.GetSigners()

                certificadosListas = certificados.GetMatches(signer.SignerID)
                ' Solo el primer certificado de la lista (y solo debe haber uno)

                enumCertificados = certificadosListas.GetEnumerator
                enumCertificados.MoveNext()

                certificado = enumCertificados.Current
                Try
                    If signer.Verify(certificado) Then
                        Exit For
                    End If
                Catch ex As Exception
                    Return MainForm.Informacion.SelloInvalido
                End Try
                certificado = Nothing
            Next

            ' Si hay un certificado


            If IsNothing(certificado) Then
                Return MainForm.Informacion.NoCertificadoValido
            Else
                Try
                    certMS = New X509Certificate2(certificado.GetEncoded())
                Catch ex As Exception
                    Return MainForm.Informacion.CertificadoIncNoValido
                End Try

            End If

            ' Si no hay certificado pero no se ha producido ningun error puede que el sello
            ' (en lugar de Digest o Hash) sea la firma de los Atributos firmados y no directamente
            ' la firma del contenido, si éste se hubiera contenido se habria codificado con el
            ' mensaje encapsulado

        Catch e As Exception

            ' Firma
            Dim certificadoContenido As Org.BouncyCastle.X509.X509Certificate

            Try
                ' Second reading, as a time-stamp response. Returns inside this Try are not
                ' caught. Any other failure, including a missing signing-certificate attribute,
                ' ends as NoSelloTiempo.
                timeS = New TimeStampResponse(contenidoSello)

                selloInfo = timeS.TimeStampToken.TimeStampInfo.TstInfo

                Dim atributo As Org.BouncyCastle.Asn1.Cms.Attribute = timeS.TimeStampToken.SignedAttributes.Item(PkcsObjectIdentifiers.IdAASigningCertificate)

                Dim hashCertificado As Byte() = SigningCertificate.GetInstance(atributo.AttrValues.Item(0)).GetCerts()(0).GetCertHash()

                Dim fopenVerifyPrompt As New OpenFileDialog
                Dim objFileStream As Stream = Nothing
                ' A Nothing selector matches every certificate embedded in the token.
                Dim certificadosIncluidos As ArrayList = New ArrayList(timeS.TimeStampToken.GetCertificates("COLLECTION").GetMatches(Nothing))


                ' Revisamos si hay certificado o que el usuario lo busque

                ' Si no hay certificado se solicita al usuario que suba uno
                If certificadosIncluidos.Count = 0 Then

                    MsgBox("A continuación ha de escoger el certificado firmante del sello temporal seleccionado: ", MsgBoxStyle.Information, "Escoja el certificado firmante")

                    ' Se escoge un único certificado
                    fopenVerifyPrompt.Filter = "Certificado digital (*.cer)|*.cer"
                    fopenVerifyPrompt.Title = "Selecciona el certificado firmante del sello temporal"


                    If fopenVerifyPrompt.ShowDialog() <> DialogResult.OK Then
                        Return MainForm.Informacion.NoCertificadoValido
                    End If

                    objFileStream = fopenVerifyPrompt.OpenFile
                    Dim mycert(objFileStream.Length - 1) As Byte

                    Try
                        objFileStream.Read(mycert, 0, CInt(objFileStream.Length))
                        objFileStream.Close()
                    Catch ex As Exception
                        Return MainForm.Informacion.Info
                    End Try
                    Dim certParser As New Org.BouncyCastle.X509.X509CertificateParser()
                    certificadoContenido = certParser.ReadCertificate(mycert)
                Else
                    ' Se tiene una lista de certificados

                    Dim certificadoMicrosoft As System.Security.Cryptography.X509Certificates.X509Certificate2

                    ' The embedded certificate whose SHA-1 hash matches the signing-certificate
                    ' attribute is taken as the signer, or the first one if none does. The rest go
                    ' to listaCertificadosMD for the alternative chain search below.
                    certificadoContenido = certificadosIncluidos(0)

                    For indice As Integer = 0 To certificadosIncluidos.Count - 1

                        Try

                            certificadoMicrosoft = New System.Security.Cryptography.X509Certificates.X509Certificate2(CType(certificadosIncluidos.Item(indice).GetEncoded(), Byte()))
                            If certificadoMicrosoft.GetCertHash().SequenceEqual(hashCertificado) Then
                                certificadoContenido = certificadosIncluidos(indice)
                            Else
                                listaCertificadosMD.Add(certificadoMicrosoft)
                            End If

                        Catch ex As Exception
                            Return MainForm.Informacion.CertificadoIncNoValido
                        End Try


                    Next
                    'Certificado firmante de la firma del sello temporal

                End If

                Try
                    ' Validate throws when the chosen certificate did not sign the token, so a
                    ' wrong user file or a wrong first certificate ends here.
                    timeS.TimeStampToken.Validate(certificadoContenido)
                Catch ex As Exception
                    Return MainForm.Informacion.CertificadoIncNoValido
                End Try

                certificado = certificadoContenido

            Catch es As Exception
                Return MainForm.Informacion.NoSelloTiempo
            End Try

            Try
                certMS = New X509Certificate2(certificadoContenido.GetEncoded())
            Catch ex As Exception
                Return MainForm.Informacion.CertificadoIncNoValido
            End Try

        End Try


        ' Verificando certificado firmante 
        Dim X509Ch2 As X509Chain


        X509Ch2 = New X509Chain(False)

        X509Ch2.ChainPolicy.RevocationFlag = X509RevocationFlag.EntireChain
        ' No revocation lookup is made, so the result depends only on the certificates found in
        ' the current user's stores.
        X509Ch2.ChainPolicy.RevocationMode = X509RevocationMode.NoCheck


        ChainVerify = X509Ch2.Build(certMS)

        ' Only replacing it when an error:
        If X509Ch2.ChainStatus.Length > 0 Then
            If X509Ch2.ChainStatus(0).Status.ToString = "PartialChain" Then
                cadenaError = "No se ha podido construir la cadena de certificación. \para" + Environment.NewLine + " Probablemente no tenga instalado el certificado raiz o algún certificado intermedio."
                ChainVerify = False
            Else
                cadenaError = X509Ch2.ChainStatus(0).StatusInformation
                ChainVerify = False
            End If

        End If

        ' Check for other posible chains
        indiceListaMD = 0
        ' Only the response path with several embedded certificates fills listaCertificadosMD. The
        ' search stops at the first one that builds a chain with no status entries and whose
        ' subject matches the signer's issuer, and that one makes ChainVerify True.
        If Not ChainVerify Then
            If listaCertificadosMD.Count > 0 Then

                Dim objetivoChain As New X509Chain(False)

                objetivoChain.ChainPolicy.RevocationFlag = X509RevocationFlag.EntireChain
                objetivoChain.ChainPolicy.RevocationMode = X509RevocationMode.NoCheck

                For indiceListaMD = 0 To listaCertificadosMD.Count - 1
                    certificadoMD = CType(listaCertificadosMD.Item(indiceListaMD), X509Certificate2)

                    objetivoChain.Build(certificadoMD)

                    If objetivoChain.ChainStatus.Length > 0 Then
                        If objetivoChain.ChainStatus(0).Status.ToString = "PartialChain" Then
                            cadenaError = "No se ha podido construir la cadena de certificación. \para" + Environment.NewLine + " Probablemente no tenga instalado el certificado raiz o algún certificado intermedio."
                            ChainVerify = False
                        Else
                            cadenaError = objetivoChain.ChainStatus(0).StatusInformation
                            ChainVerify = False
                        End If


                    Else
                        If certMS.IssuerName.Name.Equals(certificadoMD.SubjectName.Name) Then
                            ChainVerify = True
                            Exit For
                        End If
                    End If
                Next
            End If
        End If


        ' Info is returned whatever the chain outcome. ChainVerify carries that result.
        Return MainForm.Informacion.Info

    End Function

    ''' <summary>
    ''' Two uppercase hex digits per byte, high nibble first. For 171, 171 \ 16 = 10 and 171 Mod 16
    ''' = 11, giving "AB". For 5 the result is "05".
    ''' </summary>
    Private Function ToHex(ByVal datos As Byte()) As String

        Dim cadenaHex As StringBuilder = New StringBuilder(datos.Length * 2)
        For i As Integer = 0 To datos.Length - 1
            cadenaHex.Append((datos(i) \ 16).ToString("X") + (datos(i) Mod 16).ToString("X"))
        Next
        Return cadenaHex.ToString()

    End Function

End Class
