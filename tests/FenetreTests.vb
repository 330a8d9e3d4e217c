''' <summary>
''' Drives the installer window through Session. Each test acts on the open window in a callback and
''' ends by clicking Fermer. It then checks either the window's default choices or the texts that
''' Session recorded, in order, in Vus for every other window it answered.
''' </summary>
Public Class FenetreTests

    <Fact>
    Public Sub LeProgrammeOuvreLaFenetreAvecSesChoixParDefautEtFermerLaFerme()
        Dim session As New Session
        Dim choix As Boolean() = Nothing
        session.Lancer(Sub(f)
                           choix = {f.Word2007.Checked, f.Automatique.Checked, f.RechercheInternet.Checked}
                           f.Fermer.PerformClick()
                       End Sub)
        Assert.Equal({True, True, True}, choix)
        ' Closing at once must open no other window, so Session records nothing.
        Assert.Empty(session.Vus)
    End Sub

    <Fact>
    Public Sub ChaqueBoutonAideOuvreSonAideEtLeLogoLaBoiteAPropos()
        Dim session As New Session
        session.Lancer(Sub(f)
                           For Each aide In {f.Aide1, f.Aide2, f.Aide3, f.Aide4}
                               aide.PerformClick()
                           Next
                           ' A PictureBox has no PerformClick, so its protected OnClick is called
                           ' by reflection to raise Click.
                           GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.PictureBox1, {EventArgs.Empty})
                           f.Fermer.PerformClick()
                       End Sub)
        Assert.Collection(session.Vus,
            Sub(vu) Assert.StartsWith("DialogAide1: Choisissez la version de Word", vu),
            Sub(vu) Assert.StartsWith("DialogAide2: Lancement automatique", vu),
            Sub(vu) Assert.StartsWith("DialogAide3: Primaire, Collège ou Adaptateur", vu),
            Sub(vu) Assert.StartsWith("DialogAide4: En locale", vu),
            Sub(vu) Assert.StartsWith("AboutBoxStudys: Installer Studys" + vbCrLf + "Version 6.0.0.0", vu))
    End Sub
End Class
