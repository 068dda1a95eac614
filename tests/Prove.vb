''' <summary>
''' Checks that GestioneERRORE answers "Y" for an ordinary error and "N" when called with True as a
''' fourth argument, and that a licence check against a local service comes back negative.
''' </summary>
Public Class Prove

    <Fact>
    Sub ErroreOrdinarioInviato()
        Assert.Equal("Y", GestioneERRORE(5, "Chiamata non valida", "Prove"))
        Assert.Equal("N", GestioneERRORE(-2147467259, "", "", True))
    End Sub

    <Fact>
    Sub LicenzaRifiutata()
        Dim Servizio As New ServizioAttivazioni With {.Url = "http://localhost:8089/"}
        ' The completion event feeds this task, so the test can wait for the asynchronous reply
        ' and fail after ten seconds.
        Dim Esito As New Threading.Tasks.TaskCompletionSource(Of VerificaLicenzaCompletedEventArgs)
        AddHandler Servizio.VerificaLicenzaCompleted, Sub(s, e) Esito.SetResult(e)
        Servizio.VerificaLicenzaAsync("ABC-123")
        Assert.True(Esito.Task.Wait(10000))
        Assert.False(Esito.Task.Result.Result)
    End Sub

End Class
