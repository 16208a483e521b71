' Stand-in for the makers' web server: an HTTP proxy on 127.0.0.1 that answers each request from a
' folder laid out <host>/<path>. A CONNECT is answered with TLS under a certificate made for the host
' asked for and signed by the local certificate authority. Each request line is printed.
Imports System.Diagnostics
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Module Serveur
    Private dossier, autorite As String
    Private ReadOnly certificats As New Dictionary(Of String, X509Certificate2)

    ' Arguments: the port, the folder served, the folder of the authority (ca.crt, ca.key).
    Sub Main(args As String())
        dossier = Path.GetFullPath(args(1))
        autorite = Path.GetFullPath(args(2))
        ' The hosts served get their certificates first, so that no request waits for openssl.
        For Each hote In Directory.GetDirectories(dossier)
            Certificat(Path.GetFileName(hote))
        Next
        Dim ecoute As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        ecoute.Start()
        Console.WriteLine("prêt sur 127.0.0.1:" & args(0))
        Do
            Dim client = ecoute.AcceptTcpClient()
            Dim t As New Thread(Sub() Servir(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Servir(client As TcpClient)
        Try
            Using client
                Dim flux As Stream = client.GetStream()
                Dim ligne = LireEntete(flux)
                If ligne = "" Then Return
                Console.WriteLine(ligne)
                Dim mots = ligne.Split(" "c)
                Dim hote As String
                If mots(0) = "CONNECT" Then
                    hote = mots(1).Split(":"c)(0)
                    Ecrire(flux, "HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                    Dim tls As New SslStream(flux)
                    tls.AuthenticateAsServer(Certificat(hote))
                    flux = tls
                    ligne = LireEntete(flux)
                    Console.WriteLine(hote & " " & ligne)
                    mots = ligne.Split(" "c)
                Else
                    Dim adresse As New Uri(mots(1))
                    hote = adresse.Host
                    mots(1) = adresse.PathAndQuery
                End If
                Repondre(flux, hote, mots(1).Split("?"c)(0))
            End Using
        Catch ex As Exception
            Console.WriteLine("erreur : " & ex.Message)
        End Try
    End Sub

    ' The file <host>/<path> (a folder's index.html), else 404.
    Private Sub Repondre(flux As Stream, hote As String, chemin As String)
        Dim fichier = Path.GetFullPath(dossier & "/" & hote & Uri.UnescapeDataString(chemin))
        If Directory.Exists(fichier) Then fichier = Path.Combine(fichier, "index.html")
        Dim trouve = fichier.StartsWith(dossier & "/") AndAlso File.Exists(fichier)
        Dim genre = If(fichier.EndsWith(".html"), "text/html", If(fichier.EndsWith(".txt"), "text/plain", "application/octet-stream"))
        Ecrire(flux, "HTTP/1.1 " & If(trouve, "200 OK", "404 Not Found") & vbCrLf & "Content-Type: " & genre & "; charset=utf-8" & vbCrLf &
               "Content-Length: " & If(trouve, New FileInfo(fichier).Length, 0) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        If trouve Then
            Using contenu = File.OpenRead(fichier)
                contenu.CopyTo(flux)
            End Using
        End If
        flux.Flush()
    End Sub

    ' Reads the request up to its blank line; returns its first line.
    Private Function LireEntete(flux As Stream) As String
        Dim lignes As New List(Of String)
        Dim ligne As New StringBuilder()
        Do
            Dim c = flux.ReadByte()
            If c < 0 Then Exit Do
            If c = 10 Then
                If ligne.Length = 0 Then Exit Do
                lignes.Add(ligne.ToString())
                ligne.Clear()
            ElseIf c <> 13 Then
                ligne.Append(ChrW(c))
            End If
        Loop
        Return If(lignes.Count > 0, lignes(0), "")
    End Function

    Private Sub Ecrire(flux As Stream, texte As String)
        Dim octets = Encoding.ASCII.GetBytes(texte)
        flux.Write(octets, 0, octets.Length)
    End Sub

    ' A certificate for the host, signed by the authority, made with openssl once and kept beside it.
    Private Function Certificat(hote As String) As X509Certificate2
        If Uri.CheckHostName(hote) <> UriHostNameType.Dns Then Throw New ArgumentException("hôte invalide : " & hote)
        SyncLock certificats
            Dim base = Path.Combine(autorite, hote)
            If Not File.Exists(base & ".p12") Then
                File.WriteAllText(base & ".ext", "subjectAltName=DNS:" & hote)
                Openssl("req -new -newkey rsa:2048 -nodes -subj /CN=$ -keyout $.key -out $.csr", hote)
                Openssl("x509 -req -days 825 -in $.csr -CA ca.crt -CAkey ca.key -CAcreateserial -extfile $.ext -out $.crt", hote)
                Openssl("pkcs12 -export -passout pass: -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -in $.crt -inkey $.key -out $.p12", hote)
            End If
            If Not certificats.ContainsKey(hote) Then certificats(hote) = New X509Certificate2(base & ".p12", "")
            Return certificats(hote)
        End SyncLock
    End Function

    ' Runs openssl in the authority's folder, $ standing for the host.
    Private Sub Openssl(arguments As String, hote As String)
        Dim p = Process.Start(New ProcessStartInfo("openssl", arguments.Replace("$", hote)) With {.UseShellExecute = False, .WorkingDirectory = autorite, .RedirectStandardError = True})
        p.StandardError.ReadToEnd()
        p.WaitForExit()
    End Sub
End Module
