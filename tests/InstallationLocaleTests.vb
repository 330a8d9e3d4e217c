''' <summary>
''' Runs local installations. Each test puts a zip made by Session.CreerArchive in a folder and
''' queues that folder for the program's folder dialog. It then picks choices and clicks Installer,
''' and checks the windows in Vus and where the template and StudysPlus files landed under the
''' working folder.
''' </summary>
Public Class InstallationLocaleTests

    ''' <summary>
    ''' Text of the closing message box; tests count it or look for it in Vus to tell how many
    ''' installations finished.
    ''' </summary>
    Private Const Fin As String = "DialogMessage9: L'installation est terminée."

    <Fact>
    Public Sub AutomatiquePrimaireWord2010MetLeModeleDansStartupEtStudysPlusDansTemplates()
        Dim session As New Session
        Dim archives = session.Ici("archives")
        Session.CreerArchive(archives, "studys_primaire2010gr", "studys_primaire2010GR.dotm")
        ' Answers the first folder dialog, the one asking where the template to install is.
        session.Dossiers.Enqueue(archives)
        session.Lancer(Sub(f)
                           f.Word2010.Checked = True
                           f.EnfantPrimaireGR.Checked = True
                           f.RechercheLocale.Checked = True
                           f.Installer.PerformClick()
                           f.Fermer.PerformClick()
                       End Sub)
        ' Exactly three windows, in this order: the folder dialog, the confirmation dialog, then
        ' the closing message.
        Assert.Equal({"Indiquer le dossier où se trouve le modèle à installer", "DialogMessage3: Le modèle est en place." + vbCrLf + "Suppression des fichiers temporaires en cours.", Fin}, session.Vus)
        ' With Automatique and Word2010, the template goes into Word's STARTUP folder as
        ' studys_template.dotm, whatever its name in the archive.
        Assert.Equal("modèle", File.ReadAllText(session.ProfilWord("Word\STARTUP\studys_template.dotm")))
        ' With Word2010 the archive's StudysPlus folder goes to the profile's Templates folder;
        ' with the default Word2007, the other tests find it at C:\StudysPlus.
        Assert.True(File.Exists(session.ProfilWord("Templates\StudysPlus\modèle.txt")))
        Assert.False(Directory.Exists(Path.Combine(archives, "studys_primaire2010gr")))
        ' No folder named Temp may be left anywhere under the working folder once the installation
        ' ends.
        Assert.Empty(session.DossiersTemp())
    End Sub

    <Fact>
    Public Sub ALaDemandeCopieLeModeleDansLeDossierChoisiEtPoseUnRaccourciSurLeBureau()
        Dim session As New Session
        Dim archives = session.Ici("archives")
        Dim destination = session.Ici("modeles")
        ' This is the real desktop, outside the working folder, which is why the shortcut is
        ' deleted in Finally.
        Dim bureau = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim raccourci = Path.Combine(bureau, "studys_college2007SVGR.lnk")
        Directory.CreateDirectory(bureau)
        Directory.CreateDirectory(destination)
        Session.CreerArchive(archives, "studys_college2007svgr2", "studys_college2007SVGR.dotm")
        session.Dossiers.Enqueue(archives)
        ' Queue order matters: the first dialog takes the archive folder, and the second, checked
        ' at Vus(1), takes the destination.
        session.Dossiers.Enqueue(destination)
        Try
            session.Lancer(Sub(f)
                               f.Demande.Checked = True
                               f.CollegeSVGR2.Checked = True
                               f.RechercheLocale.Checked = True
                               f.Installer.PerformClick()
                               f.Fermer.PerformClick()
                           End Sub)
            Assert.Equal("Indiquer le dossier où il faut installer le modèle", session.Vus(1))
            Assert.Equal(Fin, session.Vus.Last())
            Assert.Equal("modèle", File.ReadAllText(Path.Combine(destination, "studys_college2007SVGR.dotm")))
            Assert.True(File.Exists(session.Ici("C:\StudysPlus\modèle.txt")))
            ' The shortcut is saved as text holding its TargetPath: the destination as given,
            ' joined to the template name with a backslash.
            Assert.Equal(destination + "\studys_college2007SVGR.dotm", File.ReadAllText(raccourci))
        Finally
            File.Delete(raccourci)
        End Try
    End Sub

    <Fact>
    Public Sub ClasseurSeulSInstalleToujoursEnAutomatiqueSousLeNomClasseur()
        Dim session As New Session
        Dim archives = session.Ici("archives")
        Dim automatique As Boolean
        Session.CreerArchive(archives, "classeur", "classeur.dotm")
        session.Dossiers.Enqueue(archives)
        session.Lancer(Sub(f)
                           f.Word2010.Checked = True
                           f.Demande.Checked = True
                           f.Classeur.Checked = True
                           f.RechercheLocale.Checked = True
                           f.Installer.PerformClick()
                           automatique = f.Automatique.Checked
                           f.Fermer.PerformClick()
                       End Sub)
        ' Choosing Classeur switches the window to Automatique even though Demande was checked.
        Assert.True(automatique)
        Assert.Equal(Fin, session.Vus.Last())
        Assert.Equal("modèle", File.ReadAllText(session.ProfilWord("Word\STARTUP\classeur.dotm")))
        ' CreerArchive still puts a StudysPlus folder in the zip, yet Classeur installs none in
        ' the profile.
        Assert.False(Directory.Exists(session.ProfilWord("Templates\StudysPlus")))
    End Sub

    <Fact>
    Public Sub UneSecondeInstallationDansLeMemeDossierRemplaceLaPremiere()
        Dim session As New Session
        Dim archives = session.Ici("archives")
        Session.CreerArchive(archives, "studys_adaptateur2007gr", "studys_adaptateur2007GR.dotm", "premier")
        session.Dossiers.Enqueue(archives)
        session.Dossiers.Enqueue(archives)
        session.Lancer(Sub(f)
                           f.AdaptateurGR.Checked = True
                           f.RechercheLocale.Checked = True
                           f.Installer.PerformClick()
                           ' Rewrites the zip between clicks; CreerArchive deletes the old one
                           ' first, so the second install reads "second" and a StudysPlus file
                           ' named second.txt.
                           Session.CreerArchive(archives, "studys_adaptateur2007gr", "studys_adaptateur2007GR.dotm", "second")
                           f.Installer.PerformClick()
                           f.Fermer.PerformClick()
                       End Sub)
        Assert.Equal(2, session.Vus.Where(Function(vu) vu = Fin).Count())
        ' Three windows per installation (folder dialog, confirmation, closing message), so 2 × 3
        ' = 6.
        Assert.Equal(6, session.Vus.Count)
        Assert.Equal("second", File.ReadAllText(session.ProfilWord("Word\STARTUP\studys_template.dotm")))
        ' Only second.txt remains, so the second install replaces C:\StudysPlus rather than adding
        ' to it.
        Assert.Equal({"second.txt"}, Directory.GetFiles(session.Ici("C:\StudysPlus")).Select(Function(fichier) Path.GetFileName(fichier)))
        Assert.Empty(session.DossiersTemp())
    End Sub

    <Fact>
    Public Sub UnDossierAnnuleOuSansArchiveArreteLInstallation()
        Dim session As New Session
        ' Nothing makes Session cancel the first folder dialog; the second gets the fresh working
        ' folder, which holds no zip.
        session.Dossiers.Enqueue(Nothing)
        session.Dossiers.Enqueue(session.Travail)
        session.Lancer(Sub(f)
                           f.CollegeGR.Checked = True
                           f.RechercheLocale.Checked = True
                           f.Installer.PerformClick()
                           f.Installer.PerformClick()
                           f.Fermer.PerformClick()
                       End Sub)
        ' Four windows: folder dialog, stop message, folder dialog, extraction error.
        Assert.Equal(4, session.Vus.Count)
        Assert.Equal("Arrêt de l'installation", session.Vus(1))
        Assert.StartsWith("Erreur lors de l'extraction de l'archive .zip", session.Vus(3))
        Assert.Empty(session.DossiersTemp())
        ' No C:\Users tree appears under the working folder, so nothing reached Word's profile.
        Assert.False(Directory.Exists(session.Ici("C:\Users")))
    End Sub
End Class
