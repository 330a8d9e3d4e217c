Imports System.IO.Compression
Imports System.IO
Imports System.ComponentModel
Imports System.Net
Imports IWshRuntimeLibrary

''' <summary>
''' Windows form that installs one Word template package. The click handler picks an archive name
''' from the checked options and gets the zip, either from a local folder or by download into a Temp
''' folder beside the program. It then extracts the zip and copies the template and its StudysPlus
''' folder into Word's folders or into a folder the user chooses. The download helper makes the
''' click handler wait by pumping messages until the completion handler sets the two flags below.
''' </summary>
Public Class InstallerStudysV6

    ''' <summary>
    ''' Set True by downloadFile_Completed only when the download ended without error; download
    ''' reads it after its wait loop to decide what it returns.
    ''' </summary>
    Private fichierTelecharge As Boolean
    ''' <summary>
    ''' Set True by downloadFile_Completed on both success and error. The wait loop in download runs
    ''' until it becomes True, so it has to be reset to False before each new download starts.
    ''' </summary>
    Private fileCompleted As Boolean

    ''' <summary>
    ''' Runs the whole install in order: prepare Temp, choose names, fetch the zip, extract it,
    ''' choose the destination, copy files, create the shortcut, then clean up. Each failure path
    ''' removes Temp where needed and leaves with Exit Sub, so each later step assumes the earlier
    ''' ones succeeded.
    ''' </summary>
    Private Sub Installer_Click(sender As Object, e As EventArgs) Handles Installer.Click

        ' Each pair below gives a name (nom...) used for both the zip and the folder extracted
        ' from it, and a template file name (fichier...) expected inside that folder and copied to
        ' the destination.
        Dim nomClasseurW2007 As String = "classeur2007"
        Dim fichierClasseurW2007 As String = "classeur_2007.dotm"
        Dim nomClasseurW2010 As String = "classeur"
        Dim fichierClasseurW2010 As String = "classeur.dotm"
        Dim nomModeleAdaptW2007GR As String = "studys_adaptateur2007gr"
        Dim fichierAdaptateurW2007GR As String = "studys_adaptateur2007GR.dotm"
        Dim nomModeleAdaptW2010GR As String = "studys_adaptateur2010gr"
        Dim fichierAdaptateurW2010GR As String = "studys_adaptateur2010GR.dotm"
        Dim nomModeleClasseurAdaptW2007GR As String = "classeur_adaptateur2007"
        Dim fichierClasseurAdaptateurW2007GR As String = "studys_ClasseurAdaptateur2007GR.dotm"
        Dim nomModeleClasseurAdaptW2010GR As String = "classeur_adaptateur2010"
        Dim fichierClasseurAdaptateurW2010GR As String = "studys_ClasseurAdaptateur2010GR.dotm"
        Dim nomModelePrimaireW2007GR As String = "studys_primaire2007gr"
        Dim fichierPrimaireW2007GR As String = "studys_primaire2007GR.dotm"
        Dim nomModelePrimaireW2010GR As String = "studys_primaire2010gr"
        Dim fichierPrimaireW2010GR As String = "studys_primaire2010GR.dotm"
        Dim nomClasseurPrimaireW2007GR As String = "classeur_primaire2007"
        Dim fichierClasseurPrimaireW2007GR As String = "studys_ClasseurPrimaire2007GR.dotm"
        Dim nomClasseurPrimaireW2010GR As String = "classeur_primaire2010"
        Dim fichierClasseurPrimaireW2010GR As String = "studys_ClasseurPrimaire2010GR.dotm"
        Dim nomModelePrimaireSVW2007GR As String = "studys_primaire2007svgr2"
        Dim fichierPrimaireSVW2007GR As String = "studys_primaire2007SVGR.dotm"
        Dim nomModelePrimaireSVW2010GR As String = "studys_primaire2010svgr2"
        Dim fichierPrimaireSVW2010GR As String = "studys_primaire2010SVGR.dotm"
        Dim nomClasseurPrimaireSVW2007GR As String = "classeur_primaire2007sv"
        Dim fichierClasseurPrimaireSVW2007GR As String = "studys_ClasseurPrimaire2007SVGR.dotm"
        Dim nomClasseurPrimaireSVW2010GR As String = "classeur_primaire2010sv"
        Dim fichierClasseurPrimaireSVW2010GR As String = "studys_ClasseurPrimaire2010SVGR.dotm"
        Dim nomModeleCollegeW2007GR As String = "studys_college2007gr"
        Dim fichierCollegeW2007GR As String = "studys_college2007GR.dotm"
        Dim nomModeleCollegeW2010GR As String = "studys_college2010gr"
        Dim fichierCollegeW2010GR As String = "studys_college2010GR.dotm"
        Dim nomClasseurCollegeW2007GR As String = "classeur_college2007"
        Dim fichierClasseurCollegeW2007GR As String = "studys_ClasseurCollege2007GR.dotm"
        Dim nomClasseurCollegeW2010GR As String = "classeur_college2010"
        Dim fichierClasseurCollegeW2010GR As String = "studys_ClasseurCollege2010GR.dotm"
        Dim nomModeleCollegeSVW2007GR As String = "studys_college2007svgr2"
        Dim fichierCollegeSVW2007GR As String = "studys_college2007SVGR.dotm"
        Dim nomModeleCollegeSVW2010GR As String = "studys_college2010svgr2"
        Dim fichierCollegeSVW2010GR As String = "studys_college2010SVGR.dotm"
        Dim nomClasseurCollegeSVW2007GR As String = "classeur_college2007sv"
        Dim fichierClasseurCollegeSVW2007GR As String = "studys_ClasseurCollege2007SVGR.dotm"
        Dim nomClasseurCollegeSVW2010GR As String = "classeur_college2010sv"
        Dim fichierClasseurCollegeSVW2010GR As String = "studys_ClasseurCollege2010SVGR.dotm"
        ' Base of the download address; the zip URL is this plus the chosen name plus ".zip", e.g.
        ' adresseInternet + "studys_college2010gr.zip".
        Dim adresseInternet As String = "http://www.studys-downloads.example/uploads/"

        Dim nomUtilisateur, cheminUtilisateurWord2010, cheminStudysPlus, _
        cheminTemp, cheminArchive, cheminEnregistrement, cheminDestination, cheminEnregistrementClasseur, cheminArchiveClasseur, chemin, _
         adresseInstallation, adresseClasseur, nomClasseur, source As String
        Dim indice As Integer
        ' A new dialog is assigned on each click, so the Description and ShowNewFolderButton set
        ' during an earlier run do not carry over.
        FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        ' CodeBase is a URI-style location of the running assembly, so the directory taken from it
        ' still carries the scheme prefix before the first backslash.
        chemin = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase)
        indice = chemin.IndexOf("\")
        ' Mid is 1-based, so starting at indice + 2 skips the first backslash and everything
        ' before it. For a directory such as "file:\C:\Tools" the index is 5, Mid starts at
        ' character 7, and the working folder becomes "C:\Tools\Temp".
        cheminTemp = Mid(chemin, indice + 2, Len(chemin)) + "\Temp" 'Indication du répertoire de travail : sous répertoire Temp du répertoire ou l'on est
        ' Stays empty unless the local-search branch sets it; supprimerRepertoire ignores an empty
        ' path, so the final cleanup of it does nothing after a download.
        cheminArchive = ""
        ''' Suppression du répertoire temporaire s'il existe déjà 
        If My.Computer.FileSystem.DirectoryExists(cheminTemp) Then
            ' Removing the whole previous Temp folder means no zip or extracted folder left from
            ' an earlier run can be picked up by this one.
            My.Computer.FileSystem.DeleteDirectory(cheminTemp, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        ''' Création du répertoire temporaire
        My.Computer.FileSystem.CreateDirectory(cheminTemp)
        nomUtilisateur = Environment.UserName ' Donne le nom de l'utilisateur qui vient de s'identifier
        ' Both paths are built from the login name under C:\Users, so they assume the user profile
        ' lives there.
        cheminUtilisateurWord2010 = "C:\Users\" + nomUtilisateur + "\AppData\Roaming\Microsoft\Templates" 'Chemin où Word installe ses modèles  
        cheminEnregistrement = "C:\Users\" + nomUtilisateur + "\AppData\Roaming\Microsoft\Word\STARTUP" 'Chemin qui correspond à la propriété StartupPath de Word 
        ' These empty defaults remain if no template option is checked, and later paths are then
        ' built from an empty name.
        nomClasseur = ""
        source = ""

        'Détermination de la source et du nom du classeur seul  
        If Classeur.Checked = True Then
            ' Choosing Classeur also checks Automatique. Each later If block overwrites
            ' nomClasseur and source, so if several options are checked the last matching block
            ' wins. Within a block, Word2010 is assigned after Word2007 and wins if both are
            ' checked.
            Automatique.Checked = True 'Pour forcer le démarrage automatique de Studys au démarrage de Word
            If Word2007.Checked = True Then
                nomClasseur = nomClasseurW2007
                source = fichierClasseurW2007
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomClasseurW2010
                source = fichierClasseurW2010
            End If
        End If

        'Détermination de la source et du nom de l'enfant primaire

        If EnfantPrimaireGR.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomModelePrimaireW2007GR
                source = fichierPrimaireW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomModelePrimaireW2010GR
                source = fichierPrimaireW2010GR
            End If

        End If

        'Détermination de la source et du nom du classeur de référence primaire
        If EnfantPrimaireClasseur.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomClasseurPrimaireW2007GR
                source = fichierClasseurPrimaireW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomClasseurPrimaireW2010GR
                source = fichierClasseurPrimaireW2010GR
            End If
        End If

        'Détermination de la source et du nom de l'enfant primaire SV
        If EnfantPrimaireSVGR2.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomModelePrimaireSVW2007GR
                source = fichierPrimaireSVW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomModelePrimaireSVW2010GR
                source = fichierPrimaireSVW2010GR
            End If
        End If
        'Détermination de la source et du nom du classeur de référence du primaire SV
        If EnfantPrimaireClasseurSV.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomClasseurPrimaireSVW2007GR
                source = fichierClasseurPrimaireSVW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomClasseurPrimaireSVW2010GR
                source = fichierClasseurPrimaireSVW2010GR
            End If
        End If

        'Détermination de la source et du nom du modèle collège GR
        If CollegeGR.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomModeleCollegeW2007GR
                source = fichierCollegeW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomModeleCollegeW2010GR
                source = fichierCollegeW2010GR
            End If
        End If

        'Détermination de la source et du nom du classeur modèle collège
        If CollegeClasseur.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomClasseurCollegeW2007GR
                source = fichierClasseurCollegeW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomClasseurCollegeW2010GR
                source = fichierClasseurCollegeW2010GR
            End If
        End If

        'Détermination de la source et du nom du modèle collège avec synthèse vocale
        If CollegeSVGR2.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomModeleCollegeSVW2007GR
                source = fichierCollegeSVW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomModeleCollegeSVW2010GR
                source = fichierCollegeSVW2010GR
            End If
        End If

        'Détermination de la source et du nom du classeur de modèle collège avec synthèse vocale
        If CollegeClasseurSV.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomClasseurCollegeSVW2007GR
                source = fichierClasseurCollegeSVW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomClasseurCollegeSVW2010GR
                source = fichierClasseurCollegeSVW2010GR
            End If
        End If

        'Détermination de la source et du nom du modèle adaptateur
        If AdaptateurGR.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomModeleAdaptW2007GR
                source = fichierAdaptateurW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomModeleAdaptW2010GR
                source = fichierAdaptateurW2010GR
            End If
        End If

        'Détermination de la source et du nom du classeur adaptateur
        If AdaptateurClasseur.Checked = True Then
            If Word2007.Checked = True Then
                nomClasseur = nomModeleClasseurAdaptW2007GR
                source = fichierClasseurAdaptateurW2007GR
            End If
            If Word2010.Checked = True Then
                nomClasseur = nomModeleClasseurAdaptW2010GR
                source = fichierClasseurAdaptateurW2010GR
            End If
        End If

        'Gestion de la recherche des fichiers de modèles selon 2 méthodes : en local ou sur internet
        If RechercheLocale.Checked = True Then
            FolderBrowserDialog1.Description = "Indiquer le dossier où se trouve le modèle à installer"
            FolderBrowserDialog1.ShowNewFolderButton = False
            ' Any result other than OK, such as Cancel, stops the install after removing Temp.
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                adresseInstallation = FolderBrowserDialog1.SelectedPath
                If adresseInstallation = "" Then 'Recherche annulée
                    supprimerRepertoire(cheminTemp)
                    MessageBox.Show("Arrêt de l'installation. Dossier introuvable", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' In local mode the zip is extracted beside itself, so this extracted folder is
                ' remembered and removed at the end of a successful run.
                cheminArchive = adresseInstallation + "\" + nomClasseur
            Else
                supprimerRepertoire(cheminTemp)
                MessageBox.Show("Arrêt de l'installation", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else 'RechercheInternet.Checked=True
            Dim adresseTelechargement, DepotClasseur As String 'Début du téléchargement du fichier
            ' With nomClasseur "classeur", the file fetched is adresseInternet + "classeur.zip"
            ' and it is saved as Temp\classeur.zip.
            adresseTelechargement = adresseInternet + nomClasseur + ".zip"
            DepotClasseur = cheminTemp + "\" + nomClasseur + ".zip"
            ' download shows its own error message, so only the Temp cleanup is needed here.
            If (download(adresseTelechargement, DepotClasseur) = False) Then
                supprimerRepertoire(cheminTemp)
                Exit Sub
            Else ' Téléchargement de l'archive 
                ' Shown modally after a successful download, so the install goes on only once the
                ' user closes it.
                DialogMessage2.ShowDialog()
                ' Clears the bar that downloadFile_ProgressChanged filled during the transfer.
                ProgressBar1.Value = 0
                ' The zip now sits in Temp, so the extraction below uses the same
                ' adresseInstallation + name + ".zip" layout as local mode.
                adresseInstallation = cheminTemp
            End If
        End If

        'Suppression du dossier classeur (dans Temp) s'il existe
        If My.Computer.FileSystem.DirectoryExists(adresseInstallation + "\" + nomClasseur) = True Then
            ' ZipFile.ExtractToDirectory throws when a file it would write already exists, so any
            ' earlier extracted folder of the same name is removed first.
            supprimerRepertoire(adresseInstallation + "\" + nomClasseur)
        End If
        Try 'Extraction du dossier classeur dans Temp
            ' The archive has to contain a top-level folder named nomClasseur that holds the
            ' template file and a StudysPlus subfolder, because the copies below read
            ' adresseInstallation\nomClasseur\source and
            ' adresseInstallation\nomClasseur\StudysPlus.
            ZipFile.ExtractToDirectory(adresseInstallation + "\" + nomClasseur + ".zip", adresseInstallation)
        Catch ex As Exception
                ' A zip that is missing from the chosen folder, or a damaged archive, ends up
                ' here; Temp is removed and the install stops.
                MessageBox.Show("Erreur lors de l'extraction de l'archive .zip : " + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                supprimerRepertoire(cheminTemp)
                Exit Sub
        End Try

        'Gestion de la localisation du dossier StartUp selon la volonté de l'utilisateur
        If Demande.Checked = True Then
            FolderBrowserDialog1.Description = "Indiquer le dossier où il faut installer le modèle"
            FolderBrowserDialog1.ShowNewFolderButton = True
            ' Cancelling here stops the install silently after removing Temp.
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                adresseClasseur = FolderBrowserDialog1.SelectedPath
                If Word2007.Checked = True Then
                    ' For Word 2007 the support folder is always C:\StudysPlus, whatever folder
                    ' was chosen; only the template goes into the chosen folder.
                    cheminStudysPlus = "C:\StudysPlus"
                Else
                    cheminStudysPlus = adresseClasseur + "\StudysPlus"
                End If
                cheminDestination = adresseClasseur
            Else
                supprimerRepertoire(cheminTemp)
                Exit Sub
            End If
        Else
        ' Without Demande, the template goes to Word's STARTUP folder and StudysPlus goes under
        ' the user Templates folder, or to C:\StudysPlus for Word 2007.
        cheminDestination = cheminEnregistrement 'Cas ou Word démarre automatiquement
            If Word2007.Checked = True Then
                cheminStudysPlus = "C:\StudysPlus"
            Else
                cheminStudysPlus = cheminUtilisateurWord2010 + "\StudysPlus"
            End If
        End If

        ' The outer Try catches failures of the StudysPlus delete, create and copy steps, which
        ' have no handler of their own.
        Try

            'Copie du fichier classeur vers le dossier StartUp
            If Classeur.Checked = True Then
                ' The Classeur option always installs under the fixed name classeur.dotm, whatever
                ' source file was selected.
                cheminEnregistrementClasseur = cheminDestination + "\classeur.dotm"
                Try
                    ' The old file is deleted first because CopyFile without the overwrite flag
                    ' fails when the target exists.
                    If My.Computer.FileSystem.FileExists(cheminEnregistrementClasseur) = True Then
                        My.Computer.FileSystem.DeleteFile(cheminEnregistrementClasseur)
                    End If
                    cheminArchiveClasseur = adresseInstallation + "\" + nomClasseur + "\" + source
                    My.Computer.FileSystem.CopyFile(cheminArchiveClasseur, cheminEnregistrementClasseur)
                Catch ex2 As Exception
                        MessageBox.Show("Erreur lors de l'installation du modèle : " + vbCrLf + ex2.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        supprimerRepertoire(cheminTemp)
                        Exit Sub
                End Try
                ' Exit Try leaves the outer Try. For Classeur, the StudysPlus folder, the
                ' studys_template copy and the desktop shortcut are therefore all skipped, and
                ' execution resumes at DialogMessage3.
                Exit Try
        End If


        'Supression du répertoire cheminStudysPlus s'il existe
        If My.Computer.FileSystem.DirectoryExists(cheminStudysPlus) = True Then

            ' Existing StudysPlus contents are removed entirely, so files that are not in the new
            ' archive do not remain.
            My.Computer.FileSystem.DeleteDirectory(cheminStudysPlus, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)

        End If

        'Création du répertoire StudysPlus
        My.Computer.FileSystem.CreateDirectory(cheminStudysPlus)

        'Copie work_sheet et image
        My.Computer.FileSystem.CopyDirectory(adresseInstallation + "\" + nomClasseur + "\" + "StudysPlus", cheminStudysPlus, True)

        'Copie du fichier modele vers le dossier StartUp s'il existe
            If Automatique.Checked = True Then
                ' With Automatique, the template is installed under the fixed name
                ' studys_template.dotm instead of its own name.
                cheminEnregistrementClasseur = cheminDestination + "\" + "studys_template.dotm"
                Try
                    If My.Computer.FileSystem.FileExists(cheminEnregistrementClasseur) = True Then
                        My.Computer.FileSystem.DeleteFile(cheminEnregistrementClasseur)
                    End If
                    cheminArchiveClasseur = adresseInstallation + "\" + nomClasseur + "\" + source
                    My.Computer.FileSystem.CopyFile(cheminArchiveClasseur, cheminEnregistrementClasseur)
                Catch ex2 As Exception
                        MessageBox.Show("Erreur lors de l'installation du modèle : " + vbCrLf + ex2.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        supprimerRepertoire(cheminTemp)
                        Exit Sub
                End Try
                ' As with Classeur, Exit Try skips the copy under the source name and the shortcut
                ' below.
                Exit Try
        End If

        'Copie du modèle vers StartUp en écrasant l'ancien fichier
            Try
                ' Reached only when neither Classeur nor Automatique left the Try early.
                ' cheminEnregistrement is reused here as the final target and no longer holds the
                ' STARTUP path.
                cheminEnregistrement = cheminDestination + "\" + source
                cheminArchiveClasseur = adresseInstallation + "\" + nomClasseur + "\" + source
                ' The overwrite flag True replaces an existing template of the same name without a
                ' separate delete.
                My.Computer.FileSystem.CopyFile(cheminArchiveClasseur, cheminEnregistrement, True)

                'Création du raccourci sur le bureau du modèle
                Dim shell As New WshShell
                Dim raccourci As IWshShortcut
                Dim Bureau As String = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                ' Drops the last five characters, the ".dotm" extension, so
                ' "studys_college2010GR.dotm" gives a shortcut named "studys_college2010GR.lnk".
                Dim nomRaccourci As String = source.Substring(0, source.Length - 5)
                ' CreateShortcut only builds the shortcut object; nothing is written to the
                ' desktop until Save is called.
                raccourci = shell.CreateShortcut(Bureau + "\" + nomRaccourci + ".lnk")
                ' Points at the installed copy, not the one in Temp, which is deleted below.
                raccourci.TargetPath = cheminDestination + "\" + source
            raccourci.Save()
            Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    supprimerRepertoire(cheminTemp)
                    Exit Sub
            End Try

        Catch ex3 As Exception
            MsgBox("Erreur " & ex3.Message)
            Exit Sub
        End Try

        ' A modal message; the Temp cleanup waits until it is closed.
        DialogMessage3.ShowDialog() 'Message transitionnel d'attente

        'Suppression des dossiers temporaires créés pour les opérations en cours
        supprimerRepertoire(cheminTemp)
        ' In local mode this deletes the folder extracted into the user's source folder; in
        ' download mode the path is empty and nothing happens.
        supprimerRepertoire(cheminArchive)

        DialogMessage9.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes a folder and all its contents. An empty path or a folder that does not exist is
    ''' skipped. Errors are shown in a message box and not rethrown, so callers always go on to
    ''' their next step.
    ''' </summary>
    Private Sub supprimerRepertoire(chemin As String)
        If chemin <> "" Then
            Try
                If My.Computer.FileSystem.DirectoryExists(chemin) = True Then
                    My.Computer.FileSystem.DeleteDirectory(chemin, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Catch ex As Exception
                MessageBox.Show("Erreur : " + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    Private Sub Fermer_Click(sender As Object, e As EventArgs) Handles Fermer.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Downloads adresse to the file depot and returns True only on success. It turns the
    ''' asynchronous WebClient call into a blocking one: the flags are reset, handlers are attached,
    ''' and a DoEvents loop keeps the form responsive while progress and completion events come
    ''' through its message loop.
    ''' </summary>
    Private Function download(ByVal adresse As String, ByVal depot As String) As Boolean
        Dim fichier As WebClient = New WebClient
        Try
            ' Reset before starting; a True left over from an earlier download would end the wait
            ' loop at once.
            fichierTelecharge = False
            fileCompleted = False
            ' Handlers are attached to a new WebClient on each call, so they are never added twice
            ' to the same instance.
            AddHandler fichier.DownloadProgressChanged, AddressOf downloadFile_ProgressChanged
            AddHandler fichier.DownloadFileCompleted, AddressOf downloadFile_Completed
            fichier.DownloadFileAsync(New System.Uri(adresse), depot)
            ' Busy wait. DoEvents handles pending messages, which lets the completion event run
            ' and set fileCompleted, ending the loop.
            While (fileCompleted = False)
                Application.DoEvents()
            End While
            If (fichierTelecharge = False) Then
                supprimerRepertoire(depot)
                download = False
            Else
                download = True
            End If
            fichier.Dispose()
            fichier = Nothing
        Catch ex As Exception
            MessageBox.Show("Une erreur est survenue lors du téléchargement" + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            supprimerRepertoire(depot)
            download = False
            ProgressBar1.Value = 0
            fichier.Dispose()
            fichier = Nothing
        End Try
        ' In VB the function name also serves as the result variable, so this returns the value
        ' assigned in the branches above.
        Return download
    End Function

    Private Sub downloadFile_ProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs)
        Try
            ' ProgressPercentage runs from 0 to 100; an exception from setting the bar is caught
            ' and reported so it does not interrupt the download.
            ProgressBar1.Value = e.ProgressPercentage 'Affichage de la barre de progression
        Catch ex As Exception
            MsgBox("progresschanged")
        End Try
    End Sub

    ''' <summary>
    ''' Runs once when the transfer ends. Both branches set fileCompleted so the wait loop in
    ''' download always ends, while fichierTelecharge tells it whether the file arrived.
    ''' </summary>
    Private Sub downloadFile_Completed(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        ' A non-null Error means the transfer failed, for example because the file is missing on
        ' the server or the network is unreachable.
        If (e.Error IsNot Nothing) Then
            MsgBox("Impossible de télécharger le fichier")
            fichierTelecharge = False
            fileCompleted = True
            Exit Sub
        End If
        fichierTelecharge = True
        fileCompleted = True
    End Sub

    ''' <summary>
    ''' Each help button opens its own modal help dialog; the form waits until it is closed.
    ''' </summary>
    Private Sub Aide1_Click(sender As Object, e As EventArgs) Handles Aide1.Click

        DialogAide1.ShowDialog()
    End Sub

    Private Sub Aide2_Click(sender As Object, e As EventArgs) Handles Aide2.Click

        DialogAide2.ShowDialog()
    End Sub

    Private Sub Aide3_Click(sender As Object, e As EventArgs) Handles Aide3.Click

        DialogAide3.ShowDialog()
    End Sub

    Private Sub Aide4_Click(sender As Object, e As EventArgs) Handles Aide4.Click

        DialogAide4.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clicking the picture opens the about box modally.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        AboutBoxStudys.ShowDialog()
    End Sub
End Class
