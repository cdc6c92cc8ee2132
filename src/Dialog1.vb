''' <summary>
''' Walks the user through a sequence of HTML pages from the application's resources, shown in a
''' WebBrowser, then hands control to MainForm. The field pagina records the current page; each OK
''' click loads the next resource and advances it. Ticking the checkbox instead saves VerExplicacion
''' as False and opens MainForm at once. Every exit path hides this dialog and calls
''' MainForm.ShowDialog, which blocks until MainForm closes.
''' </summary>
Public Class Dialog1
    Dim configuracion As New My.MySettings
    Dim pagina As Int16 = 0


    Private Sub Dialog1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        pagina = 1
        MainForm.directorioAyuda.Text = Application.StartupPath()
        WebBrowser1.DocumentText = My.Resources.saludo1

    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If CheckBox.Checked Then
            configuracion.VerExplicacion = False
            configuracion.Save()

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Visible = False
            Try
                MainForm.ShowDialog()
                Me.Close()

            Catch ex As Exception
                MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
            End Try
        Else
            Dim leida As String = Nothing

            ' Each case loads the page after pagina, so pagina 1 shows saludo2 and becomes 2. At
            ' 5, the main form is opened, and pagina is reset to 0 so that the increment below
            ' leaves it at 1.
            Select Case pagina
                Case 1
                    leida = My.Resources.saludo2
                Case 2
                    leida = My.Resources.saludo3
                Case 3
                    leida = My.Resources.saludo4
                Case 4
                    leida = My.Resources.saludo5
                Case 5
                    Me.Visible = False
                    pagina = 0
                    Try
                        MainForm.ShowDialog()
                        Me.Close()

                    Catch ex As Exception
                        MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
                    End Try
            End Select
            WebBrowser1.DocumentText = leida
            pagina = pagina + 1

        End If


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel still opens MainForm. It only hides this dialog and does not close it.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Visible = False
        Try
            MainForm.ShowDialog()

        Catch ex As Exception
            MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
        End Try

    End Sub

End Class
