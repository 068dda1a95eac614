''' <summary>
''' Handles a reported error: one specific number only shows a warning, while any other is sent to
''' the ZallaFenGestioneErrore component, and the function returns "Y" or "N".
''' </summary>
Module basGestioneErrore

    Public Function GestioneERRORE(Numero As Integer, Descrizione As String, Dadove As String, Optional SenzaMessaggio As Boolean = False) As String

        Dim InvioAutomaticoErrore As String = "N"

        Dim PATH_FILE_LOCALE As String
        PATH_FILE_LOCALE = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\ZallaFen\Intrastat2026\"

        Try
            ' This number sends no report and returns "N".
            If Numero = -2147467259 Then
                If Not SenzaMessaggio Then MsgBox("Attenzione il server dati non è più in linea. Il programma verrà chiuso. (" & Dadove & " " & Descrizione & ").", vbExclamation, "Errore di rete o disco")
                InvioAutomaticoErrore = "N"

            Else
                Dim objZallaFenGestioneErrore As New ZallaFenGestioneErrore.clsZallaFenGestioneErrore

                ' The release number comes from the registry settings and defaults to "1.0.0".
                InvioAutomaticoErrore = objZallaFenGestioneErrore.GestioneErroreRest_Y_N("Programma: " & "Intrastat 2026 " & vbCr & "Rel.: " & GetSetting("Intrastat2026", "Costanti", "Rel", "1.0.0") & vbCr & "GestioneErrore: " & Dadove & vbCr & "Errore: " & Numero & ", " & Descrizione)

                ' An "N" reply ends the whole application, so the caller gets no result.
                If InvioAutomaticoErrore = "N" Then
                    End
                End If

                InvioAutomaticoErrore = "Y"

            End If

        Catch ex As Exception
            ' On any exception the function still returns the current value, which is then "N".
            If Not SenzaMessaggio Then MsgBox("Errore imprevisto.", MsgBoxStyle.Critical, "Controllo:")

        End Try

        GestioneERRORE = InvioAutomaticoErrore
    End Function

End Module
