Module Principal


    Sub Main()

        ' The splash is only hidden, never closed, so this loop ends through CerrarAplicacion.
        Application.Run(PantallaBienvenida)

    End Sub

    Sub CerrarAplicacion()
        Application.Exit()
    End Sub

End Module
