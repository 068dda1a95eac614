' Stand-in for the maker's error-reporting library.
Public Class clsZallaFenGestioneErrore

    Public Function GestioneErroreRest_Y_N(Testo As String) As String
        Using Client As New System.Net.WebClient
            Return Client.UploadString("http://localhost:8089/errori", Testo)
        End Using
    End Function

End Class
