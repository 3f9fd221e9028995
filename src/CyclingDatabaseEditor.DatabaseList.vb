' Keeps the list of .cdb database files shown in lbDBList as two parallel arrays: szaListDB holds
' file names, szaListDir holds the folder of each, and an entry has the same index in both arrays
' and in the list box. Files join the list from a scan of the current directory in RefreshDBListe,
' from the open dialog, or by drag and drop. VerifDatabase gates every path, rejecting names
' without the .cdb ending and a fixed set of reserved names. Deleting an entry removes the file
' from disk and from both arrays and keeps iCurDb, the index of the database being edited,
' pointing at the same entry. The rest writes default language and configuration text files and
' collects language names from .txt files in the program's folder.
Imports System.IO

Partial Public Class CyclingDatabaseEditor
    Inherits System.Windows.Forms.Form

#Region " Variables Generales "
    ''' <summary>
    ''' When True, language and configuration files are read and written under szExePath; otherwise
    ''' a fixed folder path is used.
    ''' </summary>
    Private bStandAlone As Boolean
    ''' <summary>
    ''' Parallel with szaListDir: szaListDB(i) is a file name and szaListDir(i) its folder, so every
    ''' add, remove and rebuild must change both arrays together.
    ''' </summary>
    Private szaListDB() As String
    Private szaListDir() As String
    Private szaListlanguage() As String
    ''' <summary>
    ''' Index into szaListDB of the database being edited, or -1 when none is open; it moves down
    ''' when an earlier entry is deleted.
    ''' </summary>
    Private iCurDb As Integer
    Private szExePath As String
    Private szApplName As String
    Private szLangue As String
    Private szFilterExcel As String
    '<Message>
    Dim MSG_NOSELECT As String
    ''' <summary>
    ''' Message texts for MsgBox; MSG_NOSELECT, MSG_ASKDELETE, MSG_INVALIDDB, MSG_NOEXPORT and
    ''' MSG_NOCDB are shown by the list handlers below.
    ''' </summary>
    Dim MSG_ASKDELETE As String
    Dim MSG_INVALIDDB As String
    Dim MSG_NOEXPORT As String
    Dim MSG_NOCDB As String
    Dim MSG_ASKRENAME As String
    Dim MSG_FILEEXISTS As String
    Dim MSG_OPENOFFICE1 As String
    Dim MSG_OPENOFFICE2 As String
    Dim MSG_CRITICALOPERATION As String
    ''' <summary>
    ''' Shows the full path of a selected entry whose folder is not the current directory.
    ''' </summary>
    Private toolTip As System.Windows.Forms.ToolTip
    '<Grilles>
    Private CyclistDataGrid As DataGridCyclist
    Private TeamDataGrid As DataGridTeam
    Private SponsorDataGrid As DataGridSponsor
    Private RaceDataGrid As DataGridRace
    Private bNeedToSaveCyclistModif As Boolean
    Private bNeedToSaveTeamModif As Boolean
    Private bNeedToSaveSponsorModif As Boolean
    Private szCopyPaste As String = ""
    '<Mise en page>
    Private bCaracPanelVisible As Boolean
    Private bCommandePanelVisible As Boolean
    Private iHorizontalOffset As Integer = 8
    Private iVerticalOffset As Integer = 5
    Private iHeadingBorderHeight As Integer = 25
    Private dDecX As Double
    Private dDecY As Double
    '<Textes>
    Private szFilter As String
    Private szTradSelect As String
    Private szTradYes As String
    Private szTradNo As String
    Private szShowCommandes As String
    Private szHideCommandes As String
    Private szShowBottomPanel As String
    Private szHideBottomPanel As String
    Private szCyclistColumnName As String = ""
    Private szTeamColumnName As String = ""
    Private szSponsorColumnName As String = ""
    Private szStaffColumnName As String = ""
    Private szRaceColumnName As String = ""
    Private szTemperatures As String = ""
    Private szWeather As String = ""
    Private szCyclistColumnWidth As String = ""
    Private szTeamColumnWidth As String = ""
    Private szSponsorColumnWidth As String = ""
    Private szStaffColumnWidth As String = ""
    Private szRaceColumnWidth As String = ""
    Private szListIndustry As String = ""
    Private szListBudget As String = ""
    Private szListRole As String = ""
    Private szListFame As String = ""
    Private szListSpeciality As String = ""
    '<Listes>
    Private szaListTeamName() As String = New String() {}
    Private szaListTeamKey() As String = New String() {}
    Private szaListCountryName() As String = New String() {}
    Private szaListCountryKey() As String = New String() {}
    Private szaListIndustryName() As String = New String() {}
    Private szaListIndustryKey() As String = New String() {}
    Private szaListBudgetName() As String = New String() {}
    Private szaListBudgetKey() As String = New String() {}
    Private szaListRoleName() As String = New String() {}
    Private szaListRoleKey() As String = New String() {}
    Private szaListFameName() As String = New String() {}
    Private szaListFameKey() As String = New String() {}
    Private szaListSpecialityName() As String = New String() {}
    Private szaListSpecialityKey() As String = New String() {}
    Private szaListChampsCyclist() As String = New String() {}
    Private szaListChampsTeam() As String = New String() {}
    Private szaListChampsSponsor() As String = New String() {}
    Private szaListChampsStaff() As String = New String() {}
    Private szaListDay() As String = New String() {}
    Private szaListMonth() As String = New String() {}
    Private szaListYear() As String = New String() {}
    ' Comparateurs de FiltreTableCarac : 0 au plus, 1 egal, 2 au moins
    Private szaListComparateur() As String = New String() {"<=", "=", ">="}
    ' Divisions des equipes, affichees sous leur numero
    Private szaListDivisionName() As String = New String() {"1", "2", "3"}
    ''' <summary>
    ''' Keys pair with szaListDivisionName by index; here both hold the same digits.
    ''' </summary>
    Private szaListDivisionKey() As String = New String() {"1", "2", "3"}
#End Region

    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents Cyclist As System.Windows.Forms.TabPage
    Friend WithEvents lbDBList As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbLanguage As System.Windows.Forms.ComboBox

#Region " DBList Explorer "
#Region " DBList Boutons "
    'Boutons
    Private Sub Suppr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSuppr.Click
        ' Deleting needs a selection, a name that VerifDatabase accepts (it shows its own message
        ' otherwise), and an OK from the confirmation box.
        If lbDBList.SelectedIndex <> -1 Then
            If VerifDatabase(lbDBList.SelectedItem, False, False) Then
                If MsgBox(MSG_ASKDELETE + " " + lbDBList.SelectedItem + " ?", MsgBoxStyle.OKCancel) = MsgBoxResult.Ok Then
                    ' If the file being edited is the one deleted, the editing interface is hidden
                    ' and iCurDb cleared before the file goes, so nothing keeps pointing at a
                    ' removed entry.
                    If lbDBList.SelectedIndex = iCurDb Then
                        'Le bdd en cours est détruite
                        'C'est donc toute l'interface qu'il faut cacher.
                        Me.Text = szApplName
                        TabControl.Hide()
                        bShowHideCarac.Hide()
                        pFiltreCyclist.Hide()
                        pFiltreTeam.Hide()
                        pFiltreSponsor.Hide()
                        pFiltreStaff.Hide()
                        pCyclist.Hide()
                        bSave.Enabled = False
                        iCurDb = -1
                    End If
                    'Appliquer la supression
                    Kill(szaListDir(lbDBList.SelectedIndex) & "\" & szaListDB(lbDBList.SelectedIndex))
                    ' Entries after the removed one shift down by one, so iCurDb follows them:
                    ' deleting index 1 while iCurDb is 3 leaves iCurDb at 2. If the current file
                    ' was deleted, iCurDb is already -1 and this test is false.
                    If lbDBList.SelectedIndex < iCurDb Then iCurDb -= 1
                    DeleteFromListDB(lbDBList.SelectedIndex)
                    ' The rebuild rescans the current directory; the deleted file is gone from
                    ' disk, so it does not come back.
                    Call RefreshDBListe()
                End If
            End If
        Else
            MsgBox(MSG_NOSELECT)
        End If
    End Sub

    ''' <summary>
    ''' Shifts each later entry down one slot in both arrays, then drops the last slot. With four
    ''' entries (upper bound 3) and index 1, slots 2 and 3 move to 1 and 2 and the upper bound
    ''' becomes 2. With a single entry the loop is skipped and both arrays become empty. The list
    ''' box is not touched, so the caller must refresh it.
    ''' </summary>
    Private Sub DeleteFromListDB(ByVal index As Integer)
        Dim i As Integer
        For i = index + 1 To UBound(szaListDB)
            szaListDB(i - 1) = szaListDB(i)
            szaListDir(i - 1) = szaListDir(i)
        Next i
        ReDim Preserve szaListDB(UBound(szaListDB) - 1)
        ReDim Preserve szaListDir(UBound(szaListDir) - 1)
    End Sub

    'Parcour les répertoires
    Private Sub Explore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bExplore.Click
        ' The current directory is saved because the dialog can change it, and RefreshDBListe
        ' depends on it.
        Dim ActualDir As String

        ActualDir = Environment.CurrentDirectory
        ' The filter pairs the translated description in szFilter with the *.cdb pattern.
        OpenFileDialog.Filter = szFilter & "|*.cdb"

        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the file name is checked, with messages shown; the folder is stored separately
            ' so the file can be found later.
            If VerifDatabase(System.IO.Path.GetFileName(OpenFileDialog.FileName), False, False) Then
                'Ajouter dans la DBList la db sélectionnée
                ReDim Preserve szaListDB(UBound(szaListDB) + 1)
                ' The name, the list box item and the folder are appended together so the three
                ' indices stay aligned.
                szaListDB(UBound(szaListDB)) = System.IO.Path.GetFileName(OpenFileDialog.FileName)
                lbDBList.Items.Add(szaListDB(UBound(szaListDB)))

                ReDim Preserve szaListDir(UBound(szaListDir) + 1)
                szaListDir(UBound(szaListDir)) = System.IO.Path.GetDirectoryName(OpenFileDialog.FileName)
            End If
        End If
        'Restaurer le répertoir car le browser le modifie
        Environment.CurrentDirectory = ActualDir
    End Sub
    'Refresh
    Private Sub Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRefresh.Click
        Call RefreshDBListe()
    End Sub

    ''' <summary>
    ''' Rebuilds both arrays and the list box. Entries whose folder differs from the current
    ''' directory are set aside, the arrays are cleared, the current directory is scanned for valid
    ''' .cdb files, and then the set-aside entries are appended after them. For example, arrays {A
    ''' in current, X in another folder} with A and B on disk in the current folder give A, B, X.
    ''' </summary>
    Private Sub RefreshDBListe()
        Dim item, dirName As String
        Dim i As Integer
        Dim CurrentFile As String
        Dim OverrideSzaListDB() As String = New String() {}
        Dim OverrideSzaListDir() As String = New String() {}


        'Récupère les db qui ne sont pas dans le répertoire courant
        i = 0
        For Each dirName In szaListDir
            ' String.Equals compares paths case-sensitively, so a stored folder differing only in
            ' case from the current directory counts as outside and is kept.
            If Not String.Equals(dirName, Environment.CurrentDirectory) Then
                ReDim Preserve OverrideSzaListDB(UBound(OverrideSzaListDB) + 1)
                OverrideSzaListDB(UBound(OverrideSzaListDB)) = szaListDB(i)
                ReDim Preserve OverrideSzaListDir(UBound(OverrideSzaListDir) + 1)
                OverrideSzaListDir(UBound(OverrideSzaListDir)) = szaListDir(i)
            End If
            i += 1
        Next

        'Effacer les tableaux
        If UBound(szaListDB) > -1 Then
            szaListDB = New String() {}
            szaListDir = New String() {}
        End If

        'Re-remplir les tableaux
        'Les db du rep courant
        CurrentFile = Dir(Environment.CurrentDirectory + "\*.cdb", FileAttribute.Directory)    'Récupération du 1er fichier du répertoire
        ' The list box is emptied here and refilled only at the end, from the rebuilt arrays.
        lbDBList.Items.Clear()
        Do While CurrentFile <> ""
            ' quiet is True, so invalid or reserved names are skipped without a message box during
            ' the scan.
            If VerifDatabase(CurrentFile, True, True) Then 'On vérifie qu'il s'agisse d'une base de données valide
                ReDim Preserve szaListDB(UBound(szaListDB) + 1)
                szaListDB(UBound(szaListDB)) = CurrentFile  'On ajoute cette base à la DBList
                ReDim Preserve szaListDir(UBound(szaListDir) + 1)
                szaListDir(UBound(szaListDir)) = Environment.CurrentDirectory
            End If
            CurrentFile = Dir()   'Récupère le fichier suivant
        Loop
        'Les db d'un autre rep (remonter en tête)
        For i = 0 To UBound(OverrideSzaListDB)
            ReDim Preserve szaListDB(UBound(szaListDB) + 1)
            szaListDB(UBound(szaListDB)) = OverrideSzaListDB(i)
            ReDim Preserve szaListDir(UBound(szaListDir) + 1)
            szaListDir(UBound(szaListDir)) = OverrideSzaListDir(i)
        Next i

        ' The list box is filled from the arrays alone, so item i always matches szaListDB(i) and
        ' szaListDir(i).
        For Each item In szaListDB
            lbDBList.Items.Add(item)
        Next item
    End Sub
#End Region

    Private Sub DBList_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbDBList.DragEnter
        'e is the variable which contains the information regarding Drop
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            'when Drop is of type File then allow the drop
            e.Effect = DragDropEffects.Copy
        Else
            'when drop is not of the type file then deny the drop
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Each dropped path is split into name and folder and appended to both arrays and the list
    ''' box, like a dialog pick.
    ''' </summary>
    Private Sub DBList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbDBList.DragDrop
        'e is the variable which contains the information regarding Drop and data contains
        'the set of files dropped on listbox
        Dim szaDroppedFiles() As String = e.Data.GetData(DataFormats.FileDrop)

        Dim i As Long
        ' GetUpperBound(0) is the last index, so an array of two paths runs i over 0 and 1.
        For i = 0 To szaDroppedFiles.GetUpperBound(0)
            ' And is not short-circuit, so Dropabled runs even for files without the extension; it
            ' checks quietly, so no message appears for them.
            If Path.GetExtension(szaDroppedFiles(i)) = ".cdb" And Dropabled(szaDroppedFiles(i)) Then
                'Ajouter dans la DBList la db sélectionnée
                ReDim Preserve szaListDB(UBound(szaListDB) + 1)
                szaListDB(UBound(szaListDB)) = System.IO.Path.GetFileName(szaDroppedFiles(i))
                lbDBList.Items.Add(szaListDB(UBound(szaListDB)))
                ReDim Preserve szaListDir(UBound(szaListDir) + 1)
                szaListDir(UBound(szaListDir)) = System.IO.Path.GetDirectoryName(szaDroppedFiles(i))
            End If
        Next i
    End Sub

    ''' <summary>
    ''' True only when VerifDatabase accepts the name without messages and no entry already has both
    ''' the same name and the same folder. Both comparisons are case-sensitive, so the same file
    ''' name in another folder is accepted.
    ''' </summary>
    Private Function Dropabled(ByVal newElement As String) As Boolean
        Dim i As Integer
        If VerifDatabase(Path.GetFileName(newElement), False, True) Then
            For i = 0 To UBound(szaListDB)
                If String.Equals(szaListDB(i), Path.GetFileName(newElement)) And _
                    String.Equals(szaListDir(i), Path.GetDirectoryName(newElement)) Then
                    Return False
                End If
            Next i
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the first index whose stored name equals the name part of newElement, ignoring case
    ''' through LCase. Folders are not compared, so with the same name in two folders the earlier
    ''' index wins. Returns -1 when nothing matches, including on an empty list.
    ''' </summary>
    Private Function IndexInListDB(ByVal newElement As String) As Integer
        Dim i As Integer
        Dim item As String

        i = 0
        For Each item In szaListDB
            If String.Equals(LCase(item), LCase(System.IO.Path.GetFileName(newElement))) Then
                Return i
            End If
            i += 1
        Next

        Return -1
    End Function

    ''' <summary>
    ''' Takes a bare file name. It fails when the last four characters are not ".cdb", or when the
    ''' name is exactly one of four reserved names; these comparisons use String.Equals and are
    ''' case-sensitive. quiet suppresses every message. Otherwise edit picks MSG_NOEXPORT over
    ''' MSG_INVALIDDB for a reserved name. Example: ("Local.cdb", True, False) shows MSG_NOEXPORT
    ''' and returns False.
    ''' </summary>
    Private Function VerifDatabase(ByVal dbName As String, ByVal edit As Boolean, ByVal quiet As Boolean) As Boolean
        If Not Strings.Right(dbName, 4) = ".cdb" Then
            If Not quiet Then
                MsgBox(MSG_NOCDB)
            End If
            Return False
        End If

        If String.Equals(dbName, "Local.cdb") Or _
            String.Equals(dbName, "Tutorial.cdb") Or _
            String.Equals(dbName, "DatabaseTemp.cdb") Or _
            String.Equals(dbName, "OriginalLocal.cdb") Then
            If edit And Not quiet Then
                MsgBox(MSG_NOEXPORT)
            ElseIf Not quiet Then
                MsgBox(MSG_INVALIDDB)
            End If
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Starts exe with every backslash in args doubled, so C:\a\b becomes C:\\a\\b, then checks
    ''' HasExited with a Sleep(100) between checks. The calling thread, here the form's, is held
    ''' until the process ends.
    ''' </summary>
    Private Sub ExecuterCommandeDOS(ByVal exe As String, ByVal args As String)
        Dim myproc As Process
        myproc = Process.Start(exe, args.Replace("\", "\\"))
        Do
            Sleep(100)
        Loop While myproc.HasExited = False
    End Sub
#End Region

    Private Sub DBList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDBList.SelectedIndexChanged
        ' A tooltip with the full path is set only for entries outside the current folder, where
        ' the name alone does not show the location; other entries, or none, clear it.
        If lbDBList.SelectedIndex <> -1 AndAlso szaListDir(lbDBList.SelectedIndex) <> Environment.CurrentDirectory Then
            toolTip.SetToolTip(lbDBList, szaListDir(lbDBList.SelectedIndex) & "\" & szaListDB(lbDBList.SelectedIndex))
        Else
            toolTip.SetToolTip(lbDBList, "")
        End If
    End Sub

#Region " Fnc : Languages "
#Region " GenerateLanguageFile "
    ''' <summary>
    ''' Writes the default French language file. Lines are grouped in sections headed by a '#'
    ''' marker. Inside a section, meaning rests on position and on ';' separators, so inserting or
    ''' removing a line shifts every later one. Map-value lines alternate key and label, as in
    ''' 1;label;2;label.
    ''' </summary>
    Private Sub GenerateLanguageFile()
        Dim idFile As Integer
        Dim iListBDD() As Integer

        'Change la langue en cours : Français / Anglais / Francais
        cbLanguage.Text = "Français"

        'Only for generate file Français
        idFile = FreeFile()

        If bStandAlone Then
            ' OpenMode.Output creates the file or truncates an existing one, so any edits in it
            ' are overwritten.
            FileOpen(idFile, szExePath & "\" & "Français.txt", OpenMode.Output, OpenAccess.Write)
        Else
            FileOpen(idFile, "C:\Dev\CM\Sources\CyclingDatabaseEditor\" & "Français.txt", OpenMode.Output, OpenAccess.Write)
        End If
        If EOF(idFile) Then
            '#button list
            PrintLine(idFile, "#liste des noms des boutons")
            'Title
            PrintLine(idFile, "Editeur officiel de Bases de données Pro Cycling Manager 2006")
            ' Onglets
            PrintLine(idFile, "Cyclistes")
            PrintLine(idFile, "Equipes")
            PrintLine(idFile, "Courses")
            PrintLine(idFile, "Sponsors")
            PrintLine(idFile, "Personnel")
            'MenuBar
            PrintLine(idFile, "Filtre")
            PrintLine(idFile, "Champs")
            PrintLine(idFile, "Commandes")
            PrintLine(idFile, "Masquer commandes")
            PrintLine(idFile, "Fiche")
            PrintLine(idFile, "Masquer Fiche")
            'Groupe
            PrintLine(idFile, "Base de Données")
            PrintLine(idFile, "Editer")
            PrintLine(idFile, "Sauver")
            PrintLine(idFile, "Editer Excel")
            PrintLine(idFile, "Sauver Excel")
            PrintLine(idFile, "Editer Fichiers")
            PrintLine(idFile, "Sauver Fichiers")
            'Boutons
            PrintLine(idFile, "Rafraichir la liste")
            PrintLine(idFile, "Parcourir")
            PrintLine(idFile, "Renomer")
            PrintLine(idFile, "Supprimer")
            '####################################################################################################

            '#button list
            PrintLine(idFile, "#Cyclist")
            PrintLine(idFile, "Identifiant;Nom;Prénom;Nationalité;Equipe;Photo;Jour de naissance;Mois de naissance;Année de naissance;Age de déclin;Taille;PL;MO;VAL;PAV;CLM;SP;ACC;END;RES;REC;BAR;DES;Potentiel;Niveau d'expérience;Points d'expérience;Explosion déjà réalisée;Champion national en titre (course en ligne);Champion national en titre (clm);Champion du monde en titre (course en ligne);Champion du monde en titre (clm);Ancien champion du monde;Ancien champion national;Températures favorites;Températures détestée;Météo favorites;Météo détestées;Oui;Non")
            'MapValues
            PrintLine(idFile, "(1) glacial, (2) très froid, (3) froid, (4) doux, (5) chaud, (6) très chaud, (7) canicule")
            PrintLine(idFile, "(1) soleil, (2) éclaircies, (3) nuageux, (4) pluie, (5) neige")
            'Tips
            PrintLine(idFile, "Cycliste;Caracteristiques;Caracteristiques Suplementaires;ans;cm")
            '####################################################################################################

            '#button list
            PrintLine(idFile, "#Team")
            PrintLine(idFile, "Identifiant;Nom;Abbréviation;Nom raccourci;Pays (I.A.);Pays (Administration);Division;Rang année précédente;Budget initial;Mail")
            'Tips
            PrintLine(idFile, "Equipe")
            '####################################################################################################

            '#button list
            PrintLine(idFile, "#Sponsor")
            PrintLine(idFile, "Identifiant;Nom;Pays;Autre Pays 1;Autre Pays 2;Budget;Branche")
            'Tips
            PrintLine(idFile, "Sponsor")
            'MapValues
            PrintLine(idFile, "1;Banque;2;Batiment;3;Alimentation;4;Vestimentaire;5;Sport;6;Tourisme;7;Electromenager;8;Travail Temporaire;9;Nouvelles Technologie;10;Energie;11;Tranport;12;Media;13;Jeux Réseau")
            PrintLine(idFile, "1;Trés important;2;Important;3;Moyen;4;Faible;5;Trés faible")
            '####################################################################################################

            '#button list
            PrintLine(idFile, "#Staff")
            PrintLine(idFile, "Identifiant;Nom;Prénom;Pays;Métier;Renomée;Capacité entraînement;Valeurs recalculées aléatoirement dans le jeu;Spécialité Entraîneur")
            'MapValues
            PrintLine(idFile, "4;Médecin;5;Entraîneur;14;Eclaireur")
            PrintLine(idFile, "1;Régionale;2;Nationale;3;Internationale;4;Mythique")
            ' The trailing semicolon leaves an empty last field when the line is split on ';'.
            PrintLine(idFile, "1;Contre-la-montre;2;Montagne;3;Sprint;4;Classiques;5;Jeunes;")
            '#button list
            PrintLine(idFile, "#Course")
            PrintLine(idFile, "Identifiant;Nom")
            '####################################################################################################
            '#msgList
            PrintLine(idFile, "#liste des messages")
            PrintLine(idFile, "Vous n'avez pas sélectionné de base de données.")
            PrintLine(idFile, "Supprimer la base de données")
            PrintLine(idFile, "Renommer la base de donnée")
            PrintLine(idFile, "Vous ne pouvez pas modifier cette base de données.")
            PrintLine(idFile, "Ce fichier existe déjà.")
            PrintLine(idFile, "Vous ne pouvez pas exporter cette base de données.")
            PrintLine(idFile, "Attention, seuls les modifications des fichiers Cyclist.csv, Team.csv, Sponsor.csv, Race.csv et Staff.csv seront prisent en compte.")
            PrintLine(idFile, "Les séparateurs utilisés pour ces fichiers sont des point-virgules, ne les utilisez pas !")
            PrintLine(idFile, "Vous devez selectionner un fichier .cdb")
            PrintLine(idFile, "Attention ! Cette opération est interdite et rend cette application TRES instable. Nous vous dé-conseillons vivement de la renouveller !")

            'Generic List for OpenFileDialg Filter
            PrintLine(idFile, "Base de données PCM 2006 (*.cdb)")
            PrintLine(idFile, "Données Excel pour PCM 2006 (*.cdb.xls)")
            'MaskDate
            PrintLine(idFile, "(jj\mm\aaaa)")
        End If
        ' FileClose takes a list of file numbers, so a one-element array carries idFile.
        ReDim iListBDD(0)
        iListBDD(0) = idFile
        FileClose(iListBDD)
    End Sub
#End Region

#Region " Generate Config File "
    ''' <summary>
    ''' Writes the default configuration: the language name, four window size numbers, then five
    ''' ';'-separated column width lists in the order cyclist, staff, team, sponsor, race. The same
    ''' file number and output-mode handling as GenerateLanguageFile applies.
    ''' </summary>
    Private Sub GenerateConfigurationFile()
        Dim idFile As Integer
        Dim iListBDD() As Integer

        idFile = FreeFile()

        If bStandAlone Then
            FileOpen(idFile, szExePath & "\" & "Config.cde", OpenMode.Output, OpenAccess.Write)
        Else
            FileOpen(idFile, "C:\Dev\CM\Sources\CyclingDatabaseEditor\" & "Config.cde", OpenMode.Output, OpenAccess.Write)
        End If
        If EOF(idFile) Then
            ' Take language to load
            PrintLine(idFile, "Français")
            ' Width main window
            PrintLine(idFile, "675")
            ' Minimum width main window
            PrintLine(idFile, "925")
            ' Minimum Weight main window
            PrintLine(idFile, "175")
            ' Height main window
            PrintLine(idFile, "125")
            ' Mask cyclist
            PrintLine(idFile, "60;60;60;50;220;60;60;60;60;60;60;60;60;60;60;60;60;60;60;60;60;60;60;60;60;60;60;100;100;100;100;100;100;60;60;60;60")
            ' Mask staff
            PrintLine(idFile, "60;240;60;100;100;100;100;100;100;100")
            ' Mask team
            PrintLine(idFile, "60;240;100;100;100;100;100")
            ' Mask sponsor
            PrintLine(idFile, "60;90;90;60;60;60;60;60")
            ' Mask race
            PrintLine(idFile, "60;240")
        End If
        ReDim iListBDD(0)
        iListBDD(0) = idFile
        FileClose(iListBDD)
    End Sub
#End Region

    ''' <summary>
    ''' Adds each .txt file name, without its last four characters, to szaListlanguage, so a file
    ''' Français.txt yields Français. The array must already exist before the call, since UBound is
    ''' read. It is appended to, not cleared, so each further call adds the names again. Config.cde
    ''' does not match *.txt and is not listed.
    ''' </summary>
    Private Sub LoadListlanguage()
        Dim item As String

        If bStandAlone Then
            item = Dir(szExePath & "\*.txt", FileAttribute.Directory)    'Récupération du 1er fichier du répertoire
        Else
            item = Dir("C:\Dev\CM\Sources\CyclingDatabaseEditor\*.txt", FileAttribute.Directory)    'Récupération du 1er fichier du répertoire
        End If
        Do While item <> ""   'Boucle tant que le fichier identifié n'est pas vide
            ReDim Preserve szaListlanguage(UBound(szaListlanguage) + 1)
            szaListlanguage(UBound(szaListlanguage)) = item.Substring(0, item.Length - 4)
            item = Dir()   'Récupère le fichier suivant
        Loop
    End Sub

    ''' <summary>
    ''' Runs on every change of selection, including changes made from code. The chosen text is
    ''' stored before Trad runs.
    ''' </summary>
    Private Sub Language_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLanguage.SelectedIndexChanged
        'Change la language actuel
        szLangue = cbLanguage.Text

        Call Trad()

    End Sub
#End Region

End Class
