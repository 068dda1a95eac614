''' <summary>
''' Passes the first two command-line arguments to GestioneERRORE and prints its reply.
''' </summary>
Module basAvvio

    Sub Main(Argomenti As String())
        Console.WriteLine(GestioneERRORE(CInt(Argomenti(0)), Argomenti(1), "Avvio"))
    End Sub

End Module
