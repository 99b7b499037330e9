Imports System.IO
Imports System.Net
Imports System.Threading

' Telechargement d'un fichier en arriere-plan; les evenements Debut_Dl, Progression_Dl et Fin_Dl
' sont declenches sur le fil du formulaire qui a lance le telechargement.
Public Class Download_File

    Public Event Debut_Dl(ByVal Taille_totale_octets As Long, ByVal Taille_totale As Long, ByVal val As Long)
    Public Event Progression_Dl(ByVal val As Long)
    Public Event Fin_Dl(ByVal val As Long)

    Private contexte As SynchronizationContext

    ' La connexion se fait ici (une erreur remonte a l'appelant), la lecture du fichier en arriere-plan.
    ' reprise: non utilise (l'appelant passe False)
    Public Sub Download_File(ByVal url As String, ByVal fichier As String, ByVal reprise As Boolean)
        contexte = SynchronizationContext.Current
        Dim reponse As WebResponse = WebRequest.Create(url).GetResponse()
        RaiseEvent Debut_Dl(reponse.ContentLength, reponse.ContentLength \ 1024, 0)
        Dim t As New Thread(Sub() Lire(reponse, fichier))
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Lire(ByVal reponse As WebResponse, ByVal fichier As String)
        Dim recu As Long = 0
        Dim tampon(65535) As Byte
        Dim n As Integer
        Using flux As Stream = reponse.GetResponseStream(), sortie As New FileStream(fichier, FileMode.Create)
            n = flux.Read(tampon, 0, tampon.Length)
            While n > 0
                sortie.Write(tampon, 0, n)
                recu += n
                Dim val As Long = recu
                contexte.Post(Sub(o) RaiseEvent Progression_Dl(val), Nothing)
                n = flux.Read(tampon, 0, tampon.Length)
            End While
        End Using
        reponse.Close()
        contexte.Post(Sub(o) RaiseEvent Fin_Dl(recu), Nothing)
    End Sub

End Class
