' Hides the splash and opens the main window three seconds after loading or when the title is
' clicked, whichever comes first. Both paths show Dialog modally if it is enabled, then MainForm,
' and the shared pendiente flag stops the timer path from doing this again after a click.
Option Strict On
Option Explicit On
Public NotInheritable Class PantallaBienvenida

    Private WithEvents Timer1 As New System.Windows.Forms.Timer
    Private MainForm As New MainForm
    Private Dialog As New Dialog1
    ''' <summary>
    ''' True until one path has opened the main window; the click leaves the timer running, so the
    ''' later tick only hides the form.
    ''' </summary>
    Private pendiente As Boolean = True

    Private Sub PantallaBienvenida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainForm.directorioAyuda.Text = Application.StartupPath

        Timer1.Interval = 3000
        Timer1.Start()
    End Sub

    Private Sub ApplicationTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicationTitle.Click

        Me.Visible = False
        pendiente = False
        ' As on the timer path, MainForm is shown once the modal dialog has closed.
        If Dialog.Enabled Then
            Dialog.ShowDialog()
        End If
        Try
            MainForm.Show()
        Catch ex As Exception
            MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
        End Try
    End Sub


    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer first means the tick runs only once.
        Timer1.Enabled = False
        Me.Visible = False
        If pendiente Then
            pendiente = False

            If Dialog.Enabled Then
                Dialog.ShowDialog()
            End If
            Try
                MainForm.Show()
            Catch ex As Exception
                MsgBox("Ha ocurrido un error imprevisto. Cerrando la aplicacion", MsgBoxStyle.Exclamation, "Error imprevisto")
            End Try

        End If
    End Sub
End Class
