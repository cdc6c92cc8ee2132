Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading
Imports Org.BouncyCastle.Crypto.Digests
Imports Xunit

''' <summary>
''' Exercises the timestamp-seal viewer end to end: it runs a background task helper, the splash
''' screen, the main form and the Seguridad seal parser against fixture files. Private form methods
''' and fields are reached through reflection, so renaming any of them breaks these tests at run
''' time rather than at compile time. Loading a seal chains leerSello into manejoSello, and the file
''' comparison chains doDigest into showDigest, in the same order the form's own buttons use. One
''' test briefly adds a test CA to the current user's trusted root store and restores the store
''' afterwards.
''' </summary>
Public Class CryptoTSTests

    ''' <summary>
    ''' Fixtures are looked up in a "data" folder under the test run's base directory, so they must
    ''' be copied next to the test binaries.
    ''' </summary>
    Private Shared Function Dato(ByVal nombre As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", nombre)
    End Function

    ''' <summary>
    ''' Calls one of MainForm's private steps, as its buttons and callbacks do.
    ''' </summary>
    Private Shared Function Invocar(ByVal form As MainForm, ByVal metodo As String, ByVal arg As Object) As Object
        ' Only one-argument private instance methods can be called this way. A wrong name makes
        ' GetMethod return Nothing and fails with NullReferenceException, and an exception inside
        ' the method arrives wrapped in TargetInvocationException.
        Return GetType(MainForm).GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {arg})
    End Function

    Private Shared Function CargarSello(ByVal nombre As String) As MainForm
        Dim form As New MainForm
        ' The object leerSello returns is passed unchanged to manejoSello, which fills the form's
        ' boxes and buttons.
        Invocar(form, "manejoSello", Invocar(form, "leerSello", File.OpenRead(Dato(nombre))))
        Return form
    End Function

    <Fact>
    Public Sub TratamientoBack_RunsWorkInBackgroundAndHandsOnResult()
        Dim hecho As New ManualResetEventSlim
        Dim hiloTrabajo As Integer = 0
        Dim recibido As Object = Nothing
        Dim tarea As New TratamientoBack(
            Function(p)
                ' The first run records its thread ID, so a second run on the same task finds it
                ' non-zero and throws, which exercises the failure path.
                If hiloTrabajo <> 0 Then Throw New IOException()
                hiloTrabajo = Thread.CurrentThread.ManagedThreadId
                Return CStr(p) & " leido"
            End Function,
            Sub(r)
                recibido = r
                hecho.Set()
            End Sub, "sello")
        tarea.Start()

        ' The 10-second timeout turns a callback that never arrives into a failed assertion
        ' instead of a hung test.
        Assert.True(hecho.Wait(10000))
        Assert.Equal("sello leido", recibido)
        ' A different thread ID shows the work did not run on the test thread.
        Assert.NotEqual(Thread.CurrentThread.ManagedThreadId, hiloTrabajo)

        ' Started again, the work throws: the callback gets Nothing, not the first result.
        hecho.Reset()
        tarea.Start()
        Assert.True(hecho.Wait(10000))
        ' Nothing here means the failure replaced the earlier "sello leido" result rather than
        ' leaving it in place.
        Assert.Null(recibido)
    End Sub

    <Fact>
    Public Sub Inicio_CreatesSplashWithItsFormsAndFiveWelcomePages()
        ' A click on the title shows the welcome dialog and, once it closes, the main window.
        Using splash As New PantallaBienvenida
            Dim campos As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            Dim dialogo As Dialog1 = CType(GetType(PantallaBienvenida).GetField("Dialog", campos).GetValue(splash), Dialog1)
            Dim mostrado As Boolean = False
            ' Closing the dialog as soon as it is shown lets the click handler carry on to the
            ' main window without user input.
            AddHandler dialogo.Shown, Sub()
                                          mostrado = True
                                          dialogo.Close()
                                      End Sub
            GetType(PantallaBienvenida).GetMethod("ApplicationTitle_Click", campos).Invoke(splash, New Object() {splash, EventArgs.Empty})
            Assert.True(mostrado)
            Assert.True(CType(GetType(PantallaBienvenida).GetField("MainForm", campos).GetValue(splash), MainForm).Visible)
        End Using

        Dim paginas As String() = {My.Resources.saludo1, My.Resources.saludo2, My.Resources.saludo3, My.Resources.saludo4, My.Resources.saludo5}
        For Each pagina As String In paginas
            Assert.Contains("<html>", pagina)
        Next
        ' Distinct must keep all five entries, so no two welcome pages may be identical.
        Assert.Equal(5, paginas.Distinct().Count())
    End Sub

    <Fact>
    Public Sub CargarSello_FillsReportAndEnablesButtons()
        Using form As MainForm = CargarSello("respuesta.tsr")
            Dim esperado As Byte() = System.Security.Cryptography.SHA256.Create().ComputeHash(File.ReadAllBytes(Dato("documento.txt")))

            Assert.Contains("Firmado por", form.MainBox.Text)
            Assert.Contains("TSA de Pruebas", form.MainBox.Text)
            Assert.Contains("Certificado no seguro", form.MainBox.Text)
            ' BitConverter.ToString writes uppercase hex byte pairs joined by hyphens, such as
            ' "0A-1B", and HashBox must use that same format.
            Assert.Equal(BitConverter.ToString(esperado), form.HashBox.Text)
            Assert.Equal("SHA-256", form.HashAlgBox.Text)
            Assert.NotEqual("", form.DateBox.Text)
            Assert.True(form.SaveCert.Enabled And form.ShowCert.Enabled And form.FileCompareButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CompararArchivo_SaysWhetherTheFileMatches()
        Using form As MainForm = CargarSello("respuesta.tsr")
            Dim campo As FieldInfo = GetType(MainForm).GetField("hashalg", BindingFlags.NonPublic Or BindingFlags.Instance)

            ' A new digest object goes into hashalg before each comparison, so no state from an
            ' earlier hash carries over.
            campo.SetValue(form, New Sha256Digest)
            Invocar(form, "showDigest", Invocar(form, "doDigest", File.OpenRead(Dato("documento.txt"))))
            Assert.Contains("exitosa", form.SuccessBox.Text)

            campo.SetValue(form, New Sha256Digest)
            Invocar(form, "showDigest", Invocar(form, "doDigest", File.OpenRead(Dato("otro.txt"))))
            ' otro.txt differs from the stamped document, so its hash cannot match the one in the
            ' seal.
            Assert.Contains("FALLIDA", form.SuccessBox.Text)
        End Using
    End Sub

    Private Shared Function ObtenerInfo(ByVal nombre As String, ByRef certMS As X509Certificate2, ByRef motivo As String, ByRef cadenaValida As Boolean) As MainForm.Informacion
        Dim sello As Byte() = File.ReadAllBytes(Dato(nombre))
        ' Resetting certMS and motivo before each call keeps values left over from the previous
        ' fixture from satisfying the assertions.
        certMS = New X509Certificate2
        motivo = Nothing
        Return New Seguridad().obtenerInfoSello(sello, Nothing, Nothing, certMS, Nothing, motivo, cadenaValida)
    End Function

    <Fact>
    Public Sub ObtenerInfoSello_Branches()
        Dim certMS As X509Certificate2 = Nothing
        Dim motivo As String = Nothing
        Dim cadenaValida As Boolean

        ' A bare token and a full response, with the signer's certificate embedded first or after
        ' the CA's, all give the signer; its root is not trusted.
        For Each nombre As String In {"token.tsr", "respuesta.tsr", "respuesta_ca_primero.tsr"}
            Assert.Equal(MainForm.Informacion.Info, ObtenerInfo(nombre, certMS, motivo, cadenaValida))
            Assert.Contains("TSA de Pruebas", certMS.Subject)
            Assert.False(cadenaValida)
            Assert.False(String.IsNullOrEmpty(motivo))
        Next

        ' A tampered seal and a file that is not a seal give different results, so callers can
        ' tell the two apart.
        Assert.Equal(MainForm.Informacion.CertificadoIncNoValido, ObtenerInfo("alterado.tsr", certMS, motivo, cadenaValida))
        Assert.Equal(MainForm.Informacion.NoSelloTiempo, ObtenerInfo("basura.tsr", certMS, motivo, cadenaValida))

        ' With the test root trusted, the chain of a signer with no critical extension builds, and
        ' the embedded CA certificate makes up for the TSA chain that Mono rejects.
        Dim ca As New X509Certificate2(Dato("ca.cer"))
        Dim raiz As New X509Store(StoreName.Root, StoreLocation.CurrentUser)
        raiz.Open(OpenFlags.ReadWrite)
        ' yaConfiable makes sure the Finally block removes only a root that this test added,
        ' leaving an existing entry in place.
        Dim yaConfiable As Boolean = raiz.Certificates.Contains(ca)
        raiz.Add(ca)
        Try
            Assert.Equal(MainForm.Informacion.Info, ObtenerInfo("token_valido.tsr", certMS, motivo, cadenaValida))
            Assert.True(cadenaValida)
            ' Once the root is trusted, the same response that failed chain validation in the loop
            ' above now validates.
            Assert.Equal(MainForm.Informacion.Info, ObtenerInfo("respuesta.tsr", certMS, motivo, cadenaValida))
            Assert.True(cadenaValida)
        Finally
            If Not yaConfiable Then raiz.Remove(ca)
            raiz.Close()
        End Try
    End Sub

End Class
