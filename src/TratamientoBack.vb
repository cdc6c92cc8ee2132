Imports System.ComponentModel


Public Class TratamientoBack

    ' Declare the WorkerThread object.
    WithEvents BackgroundWorker1 As BackgroundWorker

    Dim Result As Object

    Dim Inicio As InicioTratamiento

    Dim Retorna As RetornaTratamiento

    Dim Param As Object


    Sub New(ByVal i As InicioTratamiento, ByVal r As RetornaTratamiento, ByVal p As Object)

        'create a new instace of the background worker
        BackgroundWorker1 = New System.ComponentModel.BackgroundWorker

        ' Without this, ReportProgress throws InvalidOperationException.
        BackgroundWorker1.WorkerReportsProgress = True

        AddHandler BackgroundWorker1.DoWork, _
           AddressOf BackgroundWorker1_DoWork

        AddHandler BackgroundWorker1.RunWorkerCompleted, _
           AddressOf BackgroundWorker1_RunWorkerCompleted

        AddHandler BackgroundWorker1.ProgressChanged, _
            AddressOf BackgroundWorker1_ProgressChanged


        'pass the work function to it's first parameter
        Inicio = i

        'pass the completion callback to it's second parameter 
        Retorna = r

        'pass Param to the heavy work
        Param = p

    End Sub

    ''' <summary>
    ''' RunWorkerAsync throws while the worker is still busy, so an instance runs only one job at a
    ''' time.
    ''' </summary>
    Sub Start()
        'start the background worker
        Me.BackgroundWorker1.RunWorkerAsync()

    End Sub


    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)

        ' If Inicio throws, completion is still raised with the exception in e.Error.
        Result = Inicio.Invoke(Param)

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted( _
        ByVal sender As Object, _
        ByVal e As RunWorkerCompletedEventArgs)

        ' A failed work function hands on Nothing, as leerSello does for a read error, never the
        ' result of an earlier run.
        If e.Error IsNot Nothing Then Result = Nothing
        Retorna.Invoke(Result)


    End Sub

    Private Sub BackgroundWorker1_ProgressChanged( _
        ByVal sender As Object, _
        ByVal e As ProgressChangedEventArgs)
        '  Process the event as appropriate.

        Dim datos As Object() = CType(e.UserState, Object())
        CType(datos(0), Comunica).Invoke(datos(1))

    End Sub

    Sub Report(funcion As Comunica, O As Object)
        ' ReportProgress only queues the handler, so each call hands it its own function and
        ' object, which a later Report can't replace first. The 0 percentage is not used.
        BackgroundWorker1.ReportProgress(0, New Object() {funcion, O})
    End Sub

    Public Delegate Sub Comunica(ByVal Objeto As Object)

    Public Delegate Function InicioTratamiento(ByVal Param As Object) As Object

    Public Delegate Sub RetornaTratamiento(ByVal Resultado As Object)

End Class
