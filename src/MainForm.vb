' Loads an RFC 3161 time-stamp response (.tsr), reads it into bytes and passes them to
' Seguridad.obtenerInfoSello. That call returns an Informacion value and is passed the shared
' fields TS, X509, X509asMS and TSTInfo, which the rest of the form then reads. manejoSello turns
' the result into an RTF report. Only the Info result enables the save, show and compare buttons.
' A comparison picks a BouncyCastle digest matching the stamp's message-imprint OID, hashes a
' chosen file in chunks, and compares its hex text with the stamped hash, so it depends on a stamp
' having been loaded first.
Imports Org.BouncyCastle.Tsp
Imports Org.BouncyCastle.Asn1.Tsp
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.X509
Imports Org.BouncyCastle.Pkcs
Imports Org.BouncyCastle.Math
Imports Org.BouncyCastle.Utilities.Encoders
Imports Org.BouncyCastle.Asn1.Oiw
Imports Org.BouncyCastle.Asn1.Nist
Imports Org.BouncyCastle.Asn1.Pkcs
Imports Org.BouncyCastle.Asn1.TeleTrust
Imports Org.BouncyCastle.Asn1.X509
Imports Org.BouncyCastle.Asn1
Imports Org.BouncyCastle.Crypto.Digests

Public Class MainForm

    'settings file
    Dim configuracion As New My.MySettings
    'end config information

    'Datos del sello
    Public X509 As X509Certificate
    ''' <summary>
    ''' Passed into obtenerInfoSello on each load and read afterwards by the report, SaveCert_Click,
    ''' ShowCert_Click and FileCompareButton_Click.
    ''' </summary>
    Public TS As TimeStampResponse = Nothing
    Public X509asMS As New System.Security.Cryptography.X509Certificates.X509Certificate2
    Public TSTInfo As TstInfo = Nothing

    'Hilo de trabajo
    Private llamada As TratamientoBack

    'Buffer de datos obtenido del certificado
    Private selloData() As Byte

    'hashAlg, used to store and compute hash file
    Private hashalg As GeneralDigest

    'Enum of possible results from obtaining info
    ''' <summary>
    ''' Results returned by obtenerInfoSello. Only Info leads to the full report and enables the
    ''' buttons.
    ''' </summary>
    Enum Informacion
        SinCertificados
        MultiplesFirmantes
        CertificadoIncNoValido
        NoCertificadoValido
        NoSelloTiempo
        SelloInvalido
        ProblemaCadenaVerificacion
        Info
        FalloPrevio
    End Enum
    ''' <summary>
    ''' Last value returned by obtenerInfoSello; manejoSello branches on it.
    ''' </summary>
    Private resultado As Informacion

    'Filedialog
    Private FD As New OpenFileDialog

#Region "Secuencia principal"
    'Ejecución principal, cargar sello temporal
    Private Sub LoadTimeStamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadTimeStamp.Click
        ' Any exception while opening the dialog or the file, or while starting the work, ends in
        ' the same generic message.
        Try
            'Iniciar proceso de apertura de archivo
            Dim dialogoSello As New OpenFileDialog
            dialogoSello.Filter = "Sello de tiempo (*.tsr)|*.tsr"
            ' With Multiselect on, OpenFile still opens only the first selected file (FileName),
            ' so one stamp is processed per click.
            dialogoSello.Multiselect = True

            'salir si no se obtiene un valor correcto
            If dialogoSello.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            'Leer el archivo
            Dim fil As IO.Stream = dialogoSello.OpenFile()
            ' Add it to the back and pass the file ID stream

            'create new Backgound tsk, start it and refresh gui
            Dim backTask As New TratamientoBack(AddressOf leerSello, AddressOf manejoSello, fil)
            ' The stream is handed to TratamientoBack together with leerSello, whose returned byte
            ' array is what manejoSello casts back. leerSello closes the stream, so it is not
            ' closed here.
            backTask.Start()
            Me.Refresh()

            'use of wait cursor
            Me.UseWaitCursor = True

        Catch ex As Exception
            MsgBox("Se produjo un error inesperado al abrir el sello temporal", MsgBoxStyle.Exclamation, "Error inesperado")
        End Try
    End Sub
#End Region

#Region "LeerSello"
    'Callback from BackgoundTask, Read contents of file
    Private Function leerSello(ByVal fileId As Object) As Object

        'Cast streamId as a stream
        Dim s As IO.Stream = fileId

        'Dim a new byte array and assign size according the size of stream's data
        Dim ReadData(s.Length - 1) As Byte

        'warn user in case of large files
        If ReadData.Length > 20000 Then MsgBox("Se está tratando de abrir un archivo de gran extensión, podría producirse algún retardo", MsgBoxStyle.Information, "Información")

        'Read it Synchonously
        Try
            ' Read is late-bound through Object and asks for the whole length at once. The array
            ' was sized Length - 1 as its upper bound, which is exactly Length elements: a
            ' 1,000-byte file gives indices 0 to 999, and an empty file gives an empty array.
            fileId.Read(ReadData, 0, fileId.Length)
            fileId.Close()
        Catch ex As Exception
            MsgBox("Se produjo un error inesperado al leer el sello temporal", MsgBoxStyle.Exclamation, "Error inesperado")
            ' On a read failure the result is Nothing, and manejoSello receives that instead of a
            ' byte array.
            Return Nothing
        End Try

        'returned Object
        Return ReadData

    End Function
#End Region

#Region "GestionSello"
    'Callback Back Task End
    Private Sub manejoSello(ByVal Objeto As Object)

        'read stream
        Dim sello() As Byte = CType(Objeto, Byte())

        'ObtengoInfo
        Dim security As New Seguridad
        Dim motivoBadCert As String = Nothing
        Dim cadenaValida As Boolean = False
        Dim informacionObtenida As Boolean = False
        ' RTF header; every branch that writes MainBox.Rtf appends its text and then the closing
        ' brace.
        Dim info As String = "{\rtf1\ansi "
        resultado = security.obtenerInfoSello(sello, TS, X509, X509asMS, TSTInfo, motivoBadCert, cadenaValida)

        'hago algo con el informe obtenido
        Select Case resultado
            ' Red marks a stamp that cannot be used at all, OrangeRed a certificate problem, and
            ' Yellow a chain problem. NoSelloTiempo only shows a message box.
            Case Informacion.FalloPrevio
                MainBox.BackColor = System.Drawing.Color.Red
                MainBox.Text = "Ha ocurrido un error durarnte la ejecución"
            Case Informacion.SinCertificados
                MainBox.BackColor = System.Drawing.Color.Red
                MainBox.Text = "El sello de tiempo no contiene certificados"
            Case Informacion.MultiplesFirmantes
                MainBox.BackColor = System.Drawing.Color.Red
                MainBox.Text = "El sello de tiempo contiene multiples firmantes"
            Case Informacion.SelloInvalido
                MainBox.BackColor = System.Drawing.Color.Red
                MainBox.Text = "El sello de tiempo ha sido alterado"
            Case Informacion.CertificadoIncNoValido
                MainBox.Clear()
                info &= "{\b El certificado incluido en el sello de tiempo no es válido.}"
                info &= "}" 'CIERRE BRACKETS
                MainBox.Rtf = info
                MainBox.BackColor = System.Drawing.Color.OrangeRed
            Case Informacion.NoCertificadoValido
                MainBox.Clear()
                info &= "{\b No se ha encontrado certificado válido.}"
                info &= "}" 'CIERRE BRACKETS
                MainBox.Rtf = info
                MainBox.BackColor = System.Drawing.Color.OrangeRed
            Case Informacion.NoSelloTiempo
                MsgBox("Error al cargar el archivo." & System.Environment.NewLine & _
                       "Probablemente el archivo no es un sello de tiempo")
            ' Only the colour changes here; MainBox keeps whatever text it held before.
            Case Informacion.ProblemaCadenaVerificacion
                MainBox.BackColor = Color.Yellow
            Case Informacion.Info
                informacionObtenida = True
        End Select

        'lasst action
        If informacionObtenida = True Then
            'All info obtained
            info &= "{\b Firmado por: }" & X509.SubjectDN.GetValueList(X509Name.CN)(0) & "\par" & System.Environment.NewLine
            ' An issuer without a CN makes GetValueList return an empty list and (0) throw. Only the
            ' "Avalado por" line is dropped.
            Try
                info &= "{\b Avalado por: }" & X509.IssuerDN.GetValueList(X509Name.CN)(0) & "\par" & System.Environment.NewLine
            Catch ex As Exception

            End Try
            ' Validity dates are converted to local time and formatted day/month/year, for example
            ' 05/03/2024.
            info &= "{\b Valido desde }" & X509.NotBefore.ToLocalTime.ToString("dd/MM/yyyy") & " {\b hasta} " & X509.NotAfter.ToLocalTime().ToString("dd/MM/yyyy") & "\par" & System.Environment.NewLine

            'i do not like the begin code...
            MainBox.Clear()
            ' Clears any comparison verdict left from a previous stamp.
            SuccessBox.Text = ""
            MainBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)

            ' cadenaValida and motivoBadCert come back from obtenerInfoSello. The reason text is
            ' appended as-is into the RTF between paragraph breaks.
            If cadenaValida = False Then
                MainBox.BackColor = System.Drawing.Color.LightYellow
                info &= "{\b Certificado no seguro. }"
                info &= "\par" & System.Environment.NewLine
                info &= motivoBadCert
                info &= "\par" & System.Environment.NewLine
            Else
                MainBox.BackColor = System.Drawing.Color.FromArgb(200, 235, 200)
                info &= "{\b Certificado válido }"
            End If

            ' Closes the brace opened by the RTF header; without it the Rtf assignment gets an
            ' unterminated document.
            info &= "}" 'CIERRE BRACKETS
            MainBox.Rtf = info

            'Hash
            HashBox.Text = BitConverter.ToString(TSTInfo.MessageImprint.GetHashedMessage)

            'HashAlgorithm Name
            'read ID from content
            'compare it with algorithms and locate name
            HashAlgBox.Text = DigestUtilities.GetAlgorithmName(TSTInfo.MessageImprint.HashAlgorithm.ObjectID)

            'Set MS Control status
            SaveCert.Enabled = True
            ' These stay disabled until a stamp reaches Info, so SaveCert and ShowCert read X509
            ' and X509asMS only after a full load.
            ShowCert.Enabled = True
            FileCompareButton.Enabled = True

            ' GenTime is the time the authority stamped, shown in local time.
            DateBox.Text = TSTInfo.GenTime.ToDateTime.ToLocalTime.ToString
            ' Resets the file-hash boxes so an earlier comparison is not shown against the new
            ' stamp.
            HashFileBox.Text = ""
            HashFileBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            HashFileAlgBox.Text = ""
        End If

        ' Runs for every result, so the wait cursor set at load time is always cleared.
        Me.UseWaitCursor = False
    End Sub
#End Region

#Region "ObtenerHash"
    'Threaded ga to get Hash from seleted file
    Private Function doDigest(ByVal fileId As Object) As Object
        'Dim a new byte array and define size
        Dim ReadData(65535) As Byte
        ' Number of bytes read in this pass. The buffer above holds 65,536 bytes because 65535 is
        ' the upper bound.
        Dim c As Integer

        'read data from stream
        Do
            ' A 150,000-byte file is read as 65,536, 65,536 and 18,928 bytes; after the third pass
            ' Position equals Length and the loop stops.
            c = fileId.Read(ReadData, 0, ReadData.Length)
            If c > 0 Then
                ' Only the bytes actually read are fed to the digest, so a short final chunk adds
                ' no stale buffer data.
                hashalg.BlockUpdate(ReadData, 0, c)
            End If
        Loop Until c = 0 Or fileId.Position >= fileId.Length
        fileId.Close()

        'data is read, now compute hash
        Dim hash2(hashalg.GetDigestSize() - 1) As Byte
        ' DoFinal writes GetDigestSize bytes (for example 32 for SHA-256) into hash2 and resets
        ' the digest object.
        hashalg.DoFinal(hash2, 0)

        Return hash2
    End Function

    'If digest obtained, show it
    Private Sub showDigest(ByVal O As Object)
        ' Both sides use BitConverter.ToString, giving text such as "3A-F0-1C", so identical bytes
        ' produce identical strings and a plain string comparison decides the match.
        HashFileBox.Text = BitConverter.ToString(CType(O, Byte()))
        ' The file was hashed with the algorithm chosen from the stamp, so it shares the stamp's
        ' algorithm name.
        HashFileAlgBox.Text = HashAlgBox.Text
        If HashFileBox.Text = HashBox.Text Then
            HashFileBox.BackColor = Color.LightGreen
            SuccessBox.Text = "La comparación ha sido exitosa." & System.Environment.NewLine & "El archivo """ & FD.FileName & """ corresponde a este sello de tiempo."
            SuccessBox.ForeColor = Color.Black
        Else
            HashFileBox.BackColor = Color.OrangeRed
            SuccessBox.Text = "La comparación ha sido FALLIDA." & System.Environment.NewLine & "El archivo """ & FD.FileName & """ no se corresponde a este sello de tiempo o se ha alterado la información sellada."
            SuccessBox.ForeColor = Color.Maroon
        End If
    End Sub
#End Region

#Region "SaveCert"
    'Salvar certificado al disco
    Private Sub SaveCert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCert.Click
        Try
            ' The certificate is DER-encoded before the dialog opens and written unchanged as a
            ' .crt file.
            Dim ObtainedCertificate() As Byte = X509.GetEncoded()
            Dim certFileDialog As New SaveFileDialog

            certFileDialog.Filter = "Archivo de certificado (*.crt)|*.crt"
            If certFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            Dim stream As IO.Stream = certFileDialog.OpenFile
            stream.Write(ObtainedCertificate, 0, ObtainedCertificate.Length)
            stream.Close()
        Catch ex As Exception
            MsgBox("Se produjo un error inesperado al guardar el certificado", MsgBoxStyle.Exclamation, "Error inesperado")
        End Try
    End Sub
#End Region

#Region "FileCompare"
    Private Sub FileCompareButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileCompareButton.Click
        Try

            'start setting hashAlg
            Select Case TSTInfo.MessageImprint.HashAlgorithm.ObjectID.Id

                Case PkcsObjectIdentifiers.MD5.Id
                    hashalg = New MD5Digest()
                Case OiwObjectIdentifiers.IdSha1.Id
                    hashalg = New Sha1Digest()
                Case NistObjectIdentifiers.IdSha224.Id
                    hashalg = New Sha224Digest()
                Case NistObjectIdentifiers.IdSha256.Id
                    hashalg = New Sha256Digest()
                Case TeleTrusTObjectIdentifiers.RipeMD128.Id
                    hashalg = New RipeMD128Digest()
                Case TeleTrusTObjectIdentifiers.RipeMD160.Id
                    hashalg = New RipeMD160Digest()
                Case TeleTrusTObjectIdentifiers.RipeMD256.Id
                    hashalg = New RipeMD256Digest()
                Case Else
                    MsgBox("El algoritmo no está soportado. Lo sentimos.", MsgBoxStyle.Information, "Información")
                    Exit Sub
            End Select
            'end digest setting

            'init opf
            FD.Filter = "Todos los archivos (*.*)|*.*"
            ' As when loading a stamp, only the first selected file is opened and hashed.
            FD.Multiselect = True

            If FD.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            'Proceed
            SuccessBox.Text = ""
            ' FD is a form field, so showDigest can quote FD.FileName in its verdict.
            Dim fil As IO.Stream = FD.OpenFile()

            ' The new digest object set above is shared with doDigest through the hashalg field,
            ' and showDigest receives the resulting byte array.
            llamada = New TratamientoBack(AddressOf doDigest, AddressOf showDigest, fil)
            llamada.Start()
            Me.Refresh()

        Catch ex As Exception
            MsgBox("Se produjo un error inesperado al comparar el archivo", MsgBoxStyle.Exclamation, "Error inesperado")
        End Try
    End Sub
#End Region

#Region "ShowCert"
    'Mostrar certificado
    Private Sub ShowCert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCert.Click
        ' Uses the .NET copy of the certificate with the Windows certificate viewer.
        System.Security.Cryptography.X509Certificates.X509Certificate2UI.DisplayCertificate(X509asMS)
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form hands shutdown to Principal.CerrarAplicacion.
        Principal.CerrarAplicacion()
    End Sub
#End Region

#Region "botonesMenu"
    Private Sub VolverAMostrarBienvenidaToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolverAMostrarBienvenidaToolStripMenuItem.Click
        ' Saved straight away, so the welcome dialog shows again on the next start, as the message
        ' tells the user.
        configuracion.VerExplicacion = True
        configuracion.Save()
        MsgBox("La próxima vez que inicie la aplicación volverá a aparecer el diálogo de bienvenida", MsgBoxStyle.Information, "Información")
    End Sub

    ''' <summary>
    ''' End stops the program at once.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        End
    End Sub

    Private Sub AyudaToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaToolStripMenuItem1.Click
        Try
            'tomar directorio inicial
            Dim dirEjecucion As String
            ' The help file path is built from the text of directorioAyuda plus
            ' "\Ayuda\AyudaXS.chm". Any failure only produces an information message.
            dirEjecucion = directorioAyuda.Text
            dirEjecucion = dirEjecucion & "\Ayuda\AyudaXS.chm"
            System.Windows.Forms.Help.ShowHelp(Me, dirEjecucion)
        Catch ex As Exception
            MsgBox("No se ha podido mostrar la ayuda dinámica", MsgBoxStyle.Information, "Problema con la ayuda")
        End Try
    End Sub

    Private Sub AcercaDeToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeToolStripMenuItem.Click
        ' Shows AboutBox modally; the form waits until it is closed.
        AboutBox.ShowDialog()
    End Sub

#End Region

End Class
