''' <summary>
''' Runs installations that download the archive. A shared constructor starts the download server on
''' a free port over the Site folder. It then points the default web proxy at that server, so the
''' program's requests for the site are answered from that folder.
''' </summary>
Public Class TelechargementTests

    ' The download server stand-in, serving Site, reached as the program reaches the site: through the proxy setting.
    Private Shared ReadOnly Site As String

    Shared Sub New()
        Dim dossier = Path.Combine(Path.GetTempPath(), "site-" + Guid.NewGuid().ToString("N"))
        Site = dossier
        Directory.CreateDirectory(dossier)
        ' Port 0 lets the system pick a free port; it is released at once so the server can bind
        ' it.
        Dim libre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        libre.Start()
        Dim port = CType(libre.LocalEndpoint, Net.IPEndPoint).Port
        libre.Stop()
        Dim serveur As New Threading.Thread(Sub() DownloadServer.Main({dossier, port.ToString()})) With {.IsBackground = True}
        serveur.Start()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", port)
        ' Waits up to 100 × 100 ms, about ten seconds, for a connection to succeed, so no test
        ' starts before the server listens.
        For essai = 1 To 100 ' until the server listens
            Try
                Call New Net.Sockets.TcpClient("127.0.0.1", port).Close()
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    <Fact>
    Public Sub LArchiveTelechargeeSInstalleDansStartup()
        Dim session As New Session
        Dim barre As Integer
        Session.CreerArchive(Site, "studys_college2007gr", "studys_college2007GR.dotm")
        session.Lancer(Sub(f)
                           ' Reads the progress bar when the download-finished dialog is shown;
                           ' the bar must then be at 100.
                           AddHandler Global.InstallerStudysV6.My.MyProject.Forms.DialogMessage2.Shown, Sub() barre = f.ProgressBar1.Value
                           f.CollegeGR.Checked = True
                           f.Installer.PerformClick()
                           f.Fermer.PerformClick()
                       End Sub)
        Assert.Equal(100, barre)
        Assert.Equal(3, session.Vus.Count)
        Assert.StartsWith("DialogMessage2: Le téléchargement de l'archive est terminé.", session.Vus(0))
        Assert.Equal("modèle", File.ReadAllText(session.ProfilWord("Word\STARTUP\studys_template.dotm")))
        Assert.True(File.Exists(session.Ici("C:\StudysPlus\modèle.txt")))
        Assert.Empty(session.DossiersTemp())
    End Sub

    <Fact>
    Public Sub UneArchiveAbsenteDuSiteArreteLInstallation()
        Dim session As New Session
        session.Lancer(Sub(f)
                           ' With the default choices the test expects a 404, since Site never
                           ' gets that archive, and the download error is the only window.
                           f.Installer.PerformClick()
                           f.Fermer.PerformClick()
                       End Sub)
        Assert.Equal({"Impossible de télécharger le fichier"}, session.Vus)
        Assert.Empty(session.DossiersTemp())
        ' Nothing is created under C:\ in the working folder when the download fails.
        Assert.False(Directory.Exists(session.Ici("C:\")))
    End Sub
End Class
