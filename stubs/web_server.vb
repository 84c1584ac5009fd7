' Stand-in web server for the two servers that can't be had here: the station's site
' (www.kiss.cz) and the program's server (zendavik.cz). It listens on 127.0.0.1 as an HTTP
' proxy (the program reaches it through the http_proxy environment variable) and answers
' "GET http://<host>/<path>" with the file <data folder>/<host>/<path> ("/" gives index.html,
' the query string is left aside), or 404 when there is none.
' Použití: web_server <port> <složka s daty>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module web_server

    Sub Main(args As String())
        Spustit(args(0), args(1))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ' spustí server na pozadí; port 0 vybere volný port (LocalEndpoint)
    Public Function Spustit(port As Integer, slozka As String) As TcpListener
        Dim server As New TcpListener(IPAddress.Loopback, port)
        server.Start()
        Dim vlakno As New Thread(Sub()
                                     Try
                                         Do
                                             Dim klient As TcpClient = server.AcceptTcpClient()
                                             ThreadPool.QueueUserWorkItem(Sub() Odpovedet(klient, slozka))
                                         Loop
                                     Catch ex As SocketException
                                         ' server zastaven
                                     End Try
                                 End Sub)
        vlakno.IsBackground = True
        vlakno.Start()
        Return server
    End Function

    ' odpověď na jeden požadavek: "GET http://host/cesta HTTP/1.1"
    Private Sub Odpovedet(klient As TcpClient, slozka As String)
        Using klient
            Try
                Dim proud As NetworkStream = klient.GetStream()
                Dim ctenar As New StreamReader(proud, Encoding.ASCII)
                Dim adresa As New Uri(ctenar.ReadLine().Split(" "c)(1))
                Do Until ctenar.ReadLine() = "" ' hlavičky
                Loop
                Console.WriteLine(adresa)
                Dim cesta As String = Uri.UnescapeDataString(adresa.AbsolutePath)
                If cesta.EndsWith("/") Then cesta &= "index.html"
                Dim soubor As String = Path.Combine(slozka, adresa.Host, cesta.TrimStart("/"c))
                Dim stav As String = "200 OK"
                Dim telo As Byte()
                If File.Exists(soubor) Then
                    telo = File.ReadAllBytes(soubor)
                Else
                    stav = "404 Not Found"
                    telo = Encoding.ASCII.GetBytes(stav)
                End If
                Dim hlavicka As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & stav & vbCrLf & "Content-Length: " & telo.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                proud.Write(hlavicka, 0, hlavicka.Length)
                proud.Write(telo, 0, telo.Length)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using
    End Sub

End Module
