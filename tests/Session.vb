' Starts the program as its Sub Main does, on a thread of its own and in a fresh working folder,
' acts on its window once it is open, and answers every other window the program opens:
' a folder dialog with the next folder of Dossiers (Nothing cancels it), a message box or a
' dialog of the program with OK. Vus keeps, in order, what each of them showed.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Class Session

    Public ReadOnly Vus As New List(Of String)
    Public ReadOnly Dossiers As New Queue(Of String)
    Public ReadOnly Travail As String = Path.Combine(Path.GetTempPath(), "installer-" + Guid.NewGuid().ToString("N"))
    Private Fenetre As InstallerStudysV6
    Private ReadOnly Repondues As New HashSet(Of Form)

    Public Sub New()
        Directory.CreateDirectory(Travail)
        Environment.CurrentDirectory = Travail
    End Sub

    ' Where a Windows path of the program lands on this machine: under the working folder.
    Public Function Ici(cheminWindows As String) As String
        Return Path.Combine(Travail, cheminWindows.Replace("\"c, "/"c))
    End Function

    Public Function ProfilWord(dossier As String) As String
        Return Ici("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\" + dossier)
    End Function

    Public Function DossiersTemp() As String()
        Return Directory.GetDirectories(Travail, "Temp", SearchOption.AllDirectories)
    End Function

    ' Every session runs on this one thread: under Mono, a download's completion is always handed
    ' to the first thread that ran a window, as it is in the program, which has only that one.
    Private Shared ReadOnly Programmes As New Concurrent.BlockingCollection(Of Action)

    Shared Sub New()
        Dim fenetres As New Threading.Thread(Sub()
                                                 For Each programme In Programmes.GetConsumingEnumerable()
                                                     programme()
                                                 Next
                                             End Sub) With {.IsBackground = True}
        fenetres.SetApartmentState(Threading.ApartmentState.STA)
        fenetres.Start()
    End Sub

    Public Sub Lancer(action As Action(Of InstallerStudysV6))
        Dim fin As New Threading.ManualResetEventSlim
        Programmes.Add(Sub()
                           Dim minuterie As New Timer With {.Interval = 50}
                           AddHandler minuterie.Tick, Sub() Repondre(action)
                           minuterie.Start()
                           Global.InstallerStudysV6.My.MyApplication.Main(New String() {})
                           minuterie.Dispose()
                           fin.Set()
                       End Sub)
        Assert.True(fin.Wait(60000), "The program did not end; it showed: " + String.Join(" | ", Vus))
    End Sub

    Private Sub Repondre(action As Action(Of InstallerStudysV6))
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not Repondues.Add(f) Then Continue For
            AddHandler f.VisibleChanged, AddressOf Cachee
            Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If TypeOf f Is InstallerStudysV6 Then
                Fenetre = f
                f.BeginInvoke(Sub() action(Fenetre))
            ElseIf message IsNot Nothing Then
                Vus.Add(message.GetValue(f))
                f.DialogResult = DialogResult.OK
            ElseIf f.Controls.ContainsKey("OK_Button") Then
                Vus.Add(f.Name + ": " + f.Controls("Label1").Text)
                CType(f.Controls("OK_Button"), Button).PerformClick()
            ElseIf f.Controls.OfType(Of TreeView).Any() Then
                Vus.Add(Fenetre.FolderBrowserDialog1.Description)
                Dim dossier = Dossiers.Dequeue()
                Fenetre.FolderBrowserDialog1.SelectedPath = dossier
                f.DialogResult = If(dossier Is Nothing, DialogResult.Cancel, DialogResult.OK)
            Else
                Vus.Add(f.GetType().Name + ": " + f.Text)
                f.Close()
            End If
        Next
    End Sub

    Private Sub Cachee(sender As Object, e As EventArgs)
        RemoveHandler CType(sender, Form).VisibleChanged, AddressOf Cachee
        Repondues.Remove(sender)
    End Sub

    ' An archive as the site serves it: <nom>.zip holding <nom>/<modele> and <nom>/StudysPlus/.
    Public Shared Sub CreerArchive(dossier As String, nom As String, modele As String, Optional contenu As String = "modèle")
        Directory.CreateDirectory(dossier)
        File.Delete(Path.Combine(dossier, nom + ".zip"))
        Using archive = Compression.ZipFile.Open(Path.Combine(dossier, nom + ".zip"), Compression.ZipArchiveMode.Create)
            Using ecrit As New StreamWriter(archive.CreateEntry(nom + "/" + modele).Open())
                ecrit.Write(contenu)
            End Using
            Using ecrit As New StreamWriter(archive.CreateEntry(nom + "/StudysPlus/" + contenu + ".txt").Open())
                ecrit.Write(contenu)
            End Using
        End Using
    End Sub
End Class
