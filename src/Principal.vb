Module Principal


    Sub Main()

        ' The splash is only hidden, never closed, so the program ends through CerrarAplicacion.
        Application.Run(PantallaBienvenida)

    End Sub

    Sub CerrarAplicacion()
        End
    End Sub

End Module
