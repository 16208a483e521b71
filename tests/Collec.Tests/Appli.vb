Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Collec

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program as its start makes it: Accueil's default instance, init_accueil_load, then shown.
' Each run has a thread of its own (default forms live per thread) and the user's folders in a
' temporary folder, emptied with the settings before each run.
Public NotInheritable Class Appli
    Public Shared ReadOnly Racine As String = Path.Combine(Path.GetTempPath(), "collec-tests-" & Process.GetCurrentProcess().Id)
    Public Shared ReadOnly Donnees As String = Path.Combine(Racine, "data")

    ' Each modal dialog met (message boxes as "title|text", other forms by name), in order.
    Public Shared Messages As New List(Of String)
    ' Answers the next dialogs, in order; a dialog with no answer left is closed (No / Cancel).
    Public Shared Reponses As New Queue(Of Action(Of Form))

    Shared Sub New()
        Environment.SetEnvironmentVariable("HOME", Racine)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Donnees)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Racine, "config"))
        ' Mono keeps the settings (GetSetting/SaveSetting) under the home folder it read at start:
        ' the tests keep theirs here.
        Dim magasin = GetType(Microsoft.Win32.RegistryKey).Assembly.GetType("Microsoft.Win32.KeyHandler")?.GetField("user_store", BindingFlags.NonPublic Or BindingFlags.Static)
        magasin?.SetValue(Nothing, Path.Combine(Racine, "registry"))
    End Sub

    Public Shared Function Repondre(resultat As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = resultat
    End Function

    Public Shared ReadOnly Property CheminBase As String
        Get
            Return Path.Combine(Donnees, "Films", "Data", "DataMoviesDB.mdb")
        End Get
    End Property

    ' Runs the body on the started program; preparer runs first on the same thread (settings, files).
    Public Shared Sub Lancer(corps As Action(Of Accueil), Optional preparer As Action = Nothing, Optional nettoyer As Boolean = True)
        If nettoyer Then
            If Directory.Exists(Donnees) Then Directory.Delete(Donnees, True)
            Try
                DeleteSetting("Ulong")
            Catch
            End Try
        End If
        Messages.Clear()
        Reponses.Clear()
        Dim erreur As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim minuterie As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler minuterie.Tick, Sub() FermerDialogues(minuterie)
                                minuterie.Start()
                                ' Mono's WindowsFormsSynchronizationContext posts through one control, made on the first
                                ' thread that used it: this run's thread gets its own, so async completions (WebClient) reach it.
                                Dim relais As New Control()
                                relais.CreateControl()
                                GetType(WindowsFormsSynchronizationContext).GetField("invoke_control", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, relais)
                                Try
                                    If preparer IsNot Nothing Then preparer()
                                    Dim f As Accueil = Collec.My.MyProject.Forms.Accueil
                                    f.init_accueil_load()
                                    f.Show()
                                    Activer(f)
                                    corps(f)
                                    If Not f.IsDisposed Then f.Close()
                                Catch ex As Exception
                                    erreur = ex
                                Finally
                                    minuterie.Stop()
                                    For Each autre As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        autre.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("the program did not finish: " & String.Join(" / ", Messages))
        If erreur IsNot Nothing Then Throw New Exception("dialogs: " & String.Join(" / ", Messages), erreur)
    End Sub

    ' Xvfb has no window manager to activate windows: the test does it, as a desktop would.
    Public Shared Sub Activer(f As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
        Attendre()
    End Sub

    ' Lets the window handle its pending events (activation, paint, timers).
    Public Shared Sub Attendre(Optional millisecondes As Integer = 300)
        Dim fin = DateTime.Now.AddMilliseconds(millisecondes)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < fin
    End Sub

    ' The dialogs being answered; one leaves the set when it closes, so a form shown again is answered again.
    Private Shared ReadOnly traites As New HashSet(Of Form)

    ' An answer that opens another dialog runs inside it: the timer answers that one meanwhile.
    Private Shared Sub FermerDialogues(minuterie As System.Windows.Forms.Timer)
        traites.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse f.IsDisposed OrElse Not f.Visible OrElse traites.Contains(f) Then Continue For
            traites.Add(f)
            AddHandler f.FormClosed, Sub() traites.Remove(f)
            Dim champ = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Messages.Add(If(champ IsNot Nothing, f.Text & "|" & CStr(champ.GetValue(f)), f.GetType().Name))
            If Reponses.Count > 0 Then
                Reponses.Dequeue()(f)
            Else
                f.DialogResult = If(champ IsNot Nothing, DialogResult.No, DialogResult.Cancel)
            End If
        Next
    End Sub
End Class
