' Runs each test as the program runs: on an STA thread with a Windows Forms message loop, in the
' program's folder, with the stand-in web server as the proxy, and with new windows (the
' program's default form instances, My.Forms) each time.
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Program

    Public ReadOnly Slozka As String = Path.GetDirectoryName(GetType(Global.Kiss_radio.Form1).Assembly.Location)
    Public ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "kissradio-test-data")
    Private ReadOnly Server As Net.Sockets.TcpListener = web_server.Spustit(0, Data)
    ' message boxes shown during the test, and what answers the dialogs (by form name)
    Public Zpravy As New List(Of String)
    Private Odpovedi As New Dictionary(Of String, Action(Of Form))
    Private Prehravace As New List(Of Global.Kiss_radio.Form1)

    Public Function Forms() As Global.Kiss_radio.My.MyProject.MyForms
        Return Global.Kiss_radio.My.MyProject.Forms
    End Function

    ' Mono's Windows Forms posts every callback to the thread that made the first window, so all
    ' tests run one after another on that one thread.
    Private ReadOnly Prace As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Vlakno As Thread = Spustit_vlakno()
    Private Hlidac As System.Windows.Forms.Timer ' answers the dialogs

    Private Function Spustit_vlakno() As Thread
        Dim vlakno As New Thread(Sub()
                                     SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                                     Hlidac = New System.Windows.Forms.Timer With {.Interval = 50}
                                     AddHandler Hlidac.Tick, AddressOf Hlidat
                                     Hlidac.Start()
                                     For Each akce In Prace.GetConsumingEnumerable()
                                         akce()
                                     Next
                                 End Sub)
        vlakno.IsBackground = True
        vlakno.SetApartmentState(ApartmentState.STA)
        vlakno.Start()
        Return vlakno
    End Function

    ' runs the test in the program's folder with new data files and new windows; message boxes
    ' are answered Yes, other dialogs as Dialog says
    Public Sub Spustit(test As Action)
        For Each soubor In {"log.dat", "nastaveni.dat"}
            File.Delete(Path.Combine(Slozka, soubor))
        Next
        If Directory.Exists(Data) Then Directory.Delete(Data, True)
        Environment.CurrentDirectory = Slozka
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(Server.LocalEndpoint, Net.IPEndPoint).Port)
        Zpravy.Clear()
        Odpovedi.Clear()
        Dim chyba As Exception = Nothing
        Dim hotovo As New ManualResetEventSlim()
        Dim zachytit As ThreadExceptionEventHandler = Sub(s, e) chyba = e.Exception
        Prace.Add(Sub()
                      AddHandler Application.ThreadException, zachytit
                      Try
                          test()
                      Catch ex As Exception
                          chyba = ex
                      End Try
                      RemoveHandler Application.ThreadException, zachytit
                      ' the program's refreshes end before its windows go
                      For Each okno In GetType(Global.Kiss_radio.My.MyProject.MyForms).GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Select(Function(p) p.GetValue(Forms)).Where(Function(o) o IsNot Nothing)
                          For Each pracovnik In okno.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(p) p.FieldType Is GetType(ComponentModel.BackgroundWorker))
                              Cekat(Function() Not CType(pracovnik.GetValue(okno), ComponentModel.BackgroundWorker).IsBusy)
                          Next
                      Next
                      For Each okno In GetType(Global.Kiss_radio.My.MyProject.MyForms).GetProperties()
                          okno.SetValue(Forms, Nothing)
                      Next
                      ' Mono does not put a tray icon into its window's container, so it stays after the
                      ' window goes
                      For Each prehravac In Prehravace
                          prehravac.NotifyIcon1.Dispose()
                      Next
                      Prehravace.Clear()
                      hotovo.Set()
                  End Sub)
        If Not hotovo.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("The program hangs.")
        If chyba IsNot Nothing Then Throw New Exception("Test failed on the UI thread", chyba)
    End Sub

    ' what the user does when the dialog appears; the dialog is closed afterwards
    Public Sub Dialog(nazev As String, akce As Action(Of Form))
        Odpovedi(nazev) = akce
    End Sub

    Private Sub Hlidat(sender As Object, e As EventArgs)
        For Each okno In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso Not f.InvokeRequired).ToList()
            If okno.GetType().Name = "MessageBoxForm" Then
                Zpravy.Add(Text_zpravy(okno))
                okno.DialogResult = DialogResult.Yes
            ElseIf Odpovedi.ContainsKey(okno.Name) Then
                Odpovedi(okno.Name).Invoke(okno)
                okno.Close()
            End If
        Next
    End Sub

    Public Function Text_zpravy(okno As Form) As String
        Return okno.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(okno)
    End Function

    ' pumps the message loop until the condition holds
    Public Sub Cekat(podminka As Func(Of Boolean), Optional sekund As Integer = 20)
        Dim konec As Date = Date.Now.AddSeconds(sekund)
        Do Until podminka()
            If Date.Now > konec Then Throw New TimeoutException("The program did not get there in time.")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' writes a page of the stand-in server: "host/path"
    Public Sub Stranka(adresa As String, obsah As String)
        Dim soubor As String = Path.Combine(Data, adresa)
        Directory.CreateDirectory(Path.GetDirectoryName(soubor))
        File.WriteAllText(soubor, obsah)
    End Sub

    Public Sub Hraje(interpret As String, skladba As String)
        Stranka("www.kiss.cz/ajax/prave-hraje.html", "{""status"":200,""data"":{""c_artist"":""" & interpret & """,""c_title"":""" & skladba & """}}")
    End Sub

    ' the station's pages: the show "od - do" on the home page, the program of the day
    ' ("čas;pořad;moderátor" each, ids from 1) and a playlist of three songs
    Public Sub Stanice(cas As String, ParamArray porady As String())
        Hraje("<b>Roxette</b>", "Listen To Your Heart")
        Stranka("www.kiss.cz/index.html", "<div class=""cas""><span>" & cas.Replace(" - ", "</span> - <span>") & "</span></div>" &
                "<p><i class=""icon large""></i> <span>Dopoledne</span><br><strong class=""colorRed"">Petra</strong></p>" &
                "<p><i class=""icon large fa fa-angle-double-right popup"" data-content=""Následuje pořad""></i>Odpoledne</p>")
        Dim program As String = ""
        For i = 0 To porady.Length - 1
            Dim porad As String() = porady(i).Split(";"c)
            program &= "<article id=""program_" & (i + 1) & """ class=""event clear-fix""><span class=""eventTime"">" & porad(0) & "</span>" &
                "<span class=""eventEvent pull-left""><span class=""text-uppercase"">" & porad(1) & "</span> " & porad(2) & "</span>" &
                "<p class=""eventDetail""><span class=""image-lightbox pull-right""><img></span>O pořadu " & porad(1) & "</p></article>" & vbLf
        Next
        Stranka("www.kiss.cz/program", program)
        Dim playlist As String = ""
        For Each skladba In {"10:21|Roxette|Joyride", "10:17|Simply Red|Stars", "10:13|Tina Turner &amp; Bryan Adams|It&quot;s Only Love"}
            Dim pole As String() = skladba.Split("|"c)
            playlist &= "<div class=""event clear-fix playlist""><span class=""eventTime pull-left"">" & pole(0) & "</span>" &
                "<span class=""eventEvent pull-left""><span>" & pole(1) & "</span>" & pole(2) & "</span></div>" & vbLf
        Next
        Stranka("www.kiss.cz/playlist", playlist)
    End Sub

    ' starts the station from the welcome window, as the user does
    Public Function SpustitRadio() As Global.Kiss_radio.Form1
        Forms.vyber_radia.Show()
        Cekat(Function() Not Forms.vyber_radia.BackgroundWorker2.IsBusy)
        Forms.vyber_radia.Button3.PerformClick()
        Prehravace.Add(Forms.Form1)
        Return Forms.Form1
    End Function

    Public Function Log() As String
        Return File.ReadAllText(Path.Combine(Slozka, "log.dat"))
    End Function

End Module
