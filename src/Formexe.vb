' Main window of a tray application that reads weather records from a station data file and shows
' the latest values along with the last stored timestamps. At load, Lit_Ini fills the shared
' settings and controls from the INI file. Starting, either from the menu or automatically through
' Demarrer, picks the data file, sets running and calls Lit_Fichier, MaJ_textB and Affiche_Data;
' Timer2 then repeats that cycle until Arrêter clears running. Sauve_ini writes the same twelve
' INI lines, in the same order, that Lit_Ini reads back, and it runs on nearly every action, so
' the INI always holds the current file and options.
Imports System.IO
Imports System.Globalization
Imports DB
Partial Friend Class Formexe
    Inherits System.Windows.Forms.Form
    Public Ini_Off As Boolean ' Pendant ini_off=true traite pas les déplacements latéraux
    Public MODIFx As Boolean
    Public dbOK As Boolean 'Présence ou non de la db
    Dim I_WL As Boolean
    Public selectedfile As String
    Public Chaine As String, chaine1 As String, I_RepIni As String
    Public lastTimestamp As String
    Public PRel As String, PAbs As String, Vent As String,
                TempO As String, TempI As String, Pluja As String,
                PlujaR As String, heati As String, chilly As String,
                prosee As String, es As String, qry As String, tabl As String
    Public Dirv As UInteger, lastTimestampUnix As UInteger
    Public VentI As Integer,
            NombreLignesTraitees As Integer
    Public numOfRows As Single
    Public icone As Icon
    Public F_S As FileStream
    Public maxTS As ULong
    Public binreader As BinaryReader
#Region "Chargement INI de départ"
    ''' <summary>
    ''' Built in Formexe_Load rather than by the designer: MenuItem1 (Exit) at index 0 and MenuItem2
    ''' (Montrer) at index 1, attached to the tray icon.
    ''' </summary>
    Dim contextMenu1 As ContextMenu
    Friend WithEvents MenuItem1 As MenuItem
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents MenuItem3 As MenuItem
#End Region

#Region "Chargement du fichier initial"
    ''' <summary>
    ''' Reads the INI line by line into the shared settings, then pushes them into the controls. The
    ''' read order must match Sauve_ini exactly, because any added or moved line shifts every value
    ''' after it.
    ''' </summary>
    Private Sub Lit_Ini()
        Dim I_ver As String
        ParamDB.Lit_DB()
        Try
            ' A missing INI is treated as a first run. The user is sent to the database dialog and
            ' the method returns before any control is filled.
            FileOpen(1, METEO_INI, OpenMode.Input)
        Catch fout As Exception
            Dim reponse As MsgBoxResult
            reponse = MsgBox("Il s'agit de la première utilisation de ce programme," & Chr(13) &
                             "Vous devez entrer les paramètres de connexion à la base de données",
                        MsgBoxStyle.Critical, "Initialisation")
            ParamDB.ShowDialog()
            Exit Sub
        End Try
        Try
            I_ver = LineInput(1)
            I_fichier = LineInput(1)
            I_auto = LineInput(1)
            Db.Altitude = LineInput(1)
            TriggerHeat = LineInput(1)
            TriggerCool = LineInput(1)
            I_WL = LineInput(1)
            I_Out = LineInput(1)
            I_CoeffPluie = LineInput(1)
            I_CoeffVit = LineInput(1)
            Db.I_RepIni = LineInput(1)
            I_tri = LineInput(1)
            FileClose(1)
        Catch fout As Exception
            FileClose(1)
        End Try
        Altitude.Text = Db.Altitude
        Heating.Value = TriggerHeat
        Cooling.Value = TriggerCool
        ' Setting WL after Heating and Cooling matters: when the box becomes checked,
        ' WL_CheckedChanged runs WLLoad, which overrides the two threshold values just loaded.
        WL.Checked = I_WL
        running = isRunning(False)
        AutomatiqueToolStripMenuItem.CheckState = I_auto
        If I_auto = CheckState.Checked Then Ini_Off = False
        CumulusDll.NomFich = I_fichier
        NomFich.Text = I_fichier
        Date_fichier(I_fichier)
        DateFich.Text = Format(D_F, "yyyy MM dd HH:mm")
    End Sub

#End Region

    ''' <summary>
    ''' Enables or disables the start, quit, stop and setup items as a group and returns its
    ''' argument, so callers write running = isRunning(x) to keep the flag and the menu in step.
    ''' </summary>
    Private Function isRunning(xrunning As Boolean) As Boolean
        If (xrunning) Then
            Setup.Enabled = False
            DémarrerToolStripMenuItem.Enabled = False
            QuitteToolStripMenuItem.Enabled = False
            ArrêterToolStripMenuItem.Enabled = True
        Else
            Setup.Enabled = True
            DémarrerToolStripMenuItem.Enabled = True
            QuitteToolStripMenuItem.Enabled = True
            ArrêterToolStripMenuItem.Enabled = False
        End If
        Return xrunning
    End Function

    Private Sub Montre_Menu()
        Setup.Enabled = True
        DémarrerToolStripMenuItem.Visible = True
        QuitteToolStripMenuItem.Visible = True
        ArrêterToolStripMenuItem.Visible = False
    End Sub

    Private Sub Cache_Menu()
        DémarrerToolStripMenuItem.Visible = False
        QuitteToolStripMenuItem.Visible = False
        ArrêterToolStripMenuItem.Visible = True
    End Sub
#Region "Chargement du fichier session"
    ''' <summary>
    ''' Same start sequence as the Démarrer menu item, but Sauve_ini runs twice: once with the old
    ''' file name, and again after TrieFichiers may have chosen a newer file, so the INI ends up
    ''' naming the file that is actually read.
    ''' </summary>
    Private Sub charge_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim reponse As MsgBoxResult
        If Altitude.Text = "" Then
            reponse = MsgBox("Altitude non renseignée",
                       MsgBoxStyle.Critical, "Erreur") : Exit Sub
        End If
        Db.Altitude = Altitude.Text
        TriggerHeat = Heating.Text
        TriggerCool = Cooling.Text
        Sauve_ini()
        CumulusDll.NomFich = I_fichier
        PluieTot = True
        Pluie_Tot = GetPluietot() - I_PluieInit
        running = isRunning(True)

        If I_tri = False Then
            I_fichier = TrieFichiers()
            I_fich = I_fichier
            NomFich.Text = I_fichier
        End If
        CumulusDll.NomFich = I_fichier
        Sauve_ini()
        Lit_Fichier()
        CumulusDll.LastDBTstamp = LastDBTstamp.Text
        ' A timestamp of zero means nothing has been stored yet, so the display is not refreshed
        ' from DataRecord.
        If CumulusDll.LastDBTstamp > 0 Then
            MaJ_textB()
            Affiche_Data()
        Else
            'détection s'il s'agit de la première ligne enregistrée        
        End If
        Timer2.Start()
    End Sub
#End Region

    Private Sub AutomatiqueToolStripMenuItem_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        I_auto = AutomatiqueToolStripMenuItem.CheckState
    End Sub
#Region "Enregistre INI"
    ''' <summary>
    ''' Rewrites the whole INI from the current globals, in the exact line order that Lit_Ini reads.
    ''' It uses file number 1, which Lit_Ini also uses, so the two must never overlap.
    ''' </summary>
    Public Sub Sauve_ini()
        Db.Altitude = Altitude.Text
        I_auto = AutomatiqueToolStripMenuItem.CheckState
        I_WL = WL.Checked
        Try
            ' If the INI cannot be opened, the program exits. Quitte_prog calls Sauve_ini again;
            ' the nested Quitte_prog call returns at once, and Quitte_prog's Try absorbs any error
            ' from the nested save.
            FileOpen(1, METEO_INI, OpenMode.Output)
        Catch fout As Exception
            FileClose(1)
            Dim reponse As MsgBoxResult = MsgBox("Enregistrement INI" & vbCr &
                                                fout.ToString,
                       MsgBoxStyle.Critical, "Erreur")
            System.Windows.Forms.Application.Exit()
            Quitte_prog()
        End Try
        PrintLine(1, I_VERSION)
        PrintLine(1, I_fichier)
        PrintLine(1, I_auto)
        PrintLine(1, Db.Altitude)
        PrintLine(1, TriggerHeat)
        PrintLine(1, TriggerCool)
        PrintLine(1, I_WL)
        PrintLine(1, I_Out)
        PrintLine(1, I_CoeffPluie)
        PrintLine(1, I_CoeffVit)
        PrintLine(1, Db.I_RepIni)
        PrintLine(1, I_tri)
        FileClose(1)
    End Sub
#End Region

    Private Sub command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        NotifyIcon2.Visible = True
        Hide()
    End Sub

    Private Sub Quitte_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Quitte_prog()
    End Sub
    '==============================================================================================================
    ' Chargement du fichier débarquement des fichiers météo
    '
    Public Sub Lit_DB()
        ParamDB.Lit_DB()
    End Sub
    Private Sub Formexe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The start order matters: the time zone data, the INI and the database settings are all
        ' loaded before the tray menu is built and before an automatic start can read any data.
        I_Out = False
        Dim tz As TIME_ZONE_INFORMATION = New TIME_ZONE_INFORMATION
        GetTimeZoneInformation(tz)
        ChargeTSSaving()
        drv = ""
        Station = "Cumulus"
        If AutomatiqueToolStripMenuItem.CheckState = CheckState.Checked Then
            Ini_Off = False
        End If
        Ini_Off = True          ' Ini_off=true neutralise le traitement des déplacements latéraux
        Lit_Ini()
        ParamDB.Lit_DB()
        contextMenu1 = New ContextMenu
        MenuItem1 = New MenuItem
        MenuItem2 = New MenuItem
        MenuItem1.Index = 0
        MenuItem1.Text = "E&xit"
        MenuItem2.Index = 1
        MenuItem2.Text = "&Montrer"
        contextMenu1.MenuItems.AddRange(New MenuItem() {Me.MenuItem1})
        contextMenu1.MenuItems.AddRange(New MenuItem() {Me.MenuItem2})
        NotifyIcon2.ContextMenu = contextMenu1
        NotifyIcon2.Visible = True
        NotifyIcon2.Text = "Chargement Table Météo"
        NotifyIcon2.Icon = My.Resources.Cumulus
        IconeT = NotifyIcon2
        LigneNr = 0
        StatusLed.Image = My.Resources.led_orange
        NotifyIcon2.Visible = False
        ' In automatic mode the window is minimized right after starting, and Formexe_Resize then
        ' hides it into the tray.
        If I_auto Then
            Demarrer()
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub
#Region "Quit_prog"

    ''' <summary>
    ''' Single exit point: it removes the tray icon, disconnects the database and saves the INI.
    ''' Errors are ignored so the shutdown always finishes, and End then stops the process at once.
    ''' </summary>
    Private Sub Quitte_prog()
        ' Sauve_ini calls Quitte_prog when the INI can't be written: that second call returns at once.
        Static sortie As Boolean
        If sortie Then Exit Sub
        sortie = True
        Try
            I_Out = True
            Shell_NotifyIcon(NIM_DELETE, IconeT)
            Db.DéConnexion_DB()
            Sauve_ini()
        Catch ex As Exception
        End Try
        GC.Collect()
        System.Windows.Forms.Application.Exit()
        End
    End Sub

#End Region

    Private Sub Formexe_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing is never refused. The tray icon is removed before the application exits; a
        ' closing raised by that exit does not exit again.
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        Shell_NotifyIcon(NIM_DELETE, IconeT)
        If UnloadMode <> CloseReason.ApplicationExitCall Then System.Windows.Forms.Application.Exit()
    End Sub
#Region "Log"
    ''' <summary>
    ''' Appends two lines to the log file: a timestamp, then the message. If the log cannot be
    ''' opened, the message is dropped silently. It uses file number 2 so it never collides with the
    ''' INI on number 1.
    ''' </summary>
    Public Sub Log(ByVal Ligne As String)
        Try
            FileOpen(2, METEO_LOG, OpenMode.Append)
        Catch fout As Exception
            Exit Sub
        End Try
        PrintLine(2, Now.ToString)
        PrintLine(2, Ligne)
        FileClose(2)
    End Sub
#End Region

    Private Sub NotifyIcon2_DoubleClick(ByVal Sender As Object, ByVal e As EventArgs) Handles NotifyIcon2.DoubleClick
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        'If necessary, expand the form so the user can work with it
        Me.Activate()
        'Bring the window to the foreground.
        NotifyIcon2.Visible = False
        Me.Show()
    End Sub

    ''' <summary>
    ''' Any minimize, including the one done by an automatic start, sends the window to the tray;
    ''' double-clicking the icon or choosing Montrer brings it back.
    ''' </summary>
    Private Sub Formexe_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Select Case Me.WindowState
            Case FormWindowState.Minimized
                'Hide the form and only show the notify icon
                Me.Hide()
                NotifyIcon2.Visible = True
        End Select
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Quitte_prog()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Show()
        NotifyIcon2.Visible = False 'Hides when the app is first run
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.Hide()
        NotifyIcon2.Visible = True 'Hides when the app is first run
    End Sub

    Private Sub ShowHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim navigator As HelpNavigator = HelpNavigator.TableOfContents

        Help.ShowHelp(Me, "http://quadetix.example/aidews2sql.htm", navigator)

    End Sub

    ''' <summary>
    ''' The chosen folder becomes Db.I_RepIni, the folder that TrieFichiers later scans for the
    ''' newest file. Choosing a file saves it to the INI and resets LigneNr to 0 so reading starts
    ''' over. If History_exists returns false, the program quits.
    ''' </summary>
    Private Sub SelFich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelFich.Click

        FolderBrowserDialog1.Description = "Choisissez votre répertoire"

        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then

            OpenFileDialog1.Title = "Chargement"
            OpenFileDialog1.InitialDirectory = FolderBrowserDialog1.SelectedPath
            Db.I_RepIni = OpenFileDialog1.InitialDirectory
            OpenFileDialog1.DefaultExt = "txt"
            OpenFileDialog1.Filter = "fichiers Data (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
            OpenFileDialog1.FilterIndex = 1
            If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
                NomFich.Text = OpenFileDialog1.FileName
                I_fichier = NomFich.Text
                Sauve_ini()
                CumulusDll.NomFich = I_fichier
                LigneNr = 0
                If Not History_exists(I_fichier) Then Quitte_prog()
                DateFich.Text = Format(D_F, "yyyy MM dd HH:mm")
            End If
        End If
    End Sub

    Private Sub Cooling_ValueChanged(sender As Object, e As EventArgs) Handles Cooling.ValueChanged
        TriggerCool = Cooling.Value
    End Sub

    Private Sub Heating_ValueChanged(sender As Object, e As EventArgs) Handles Heating.ValueChanged
        TriggerHeat = Heating.Value
    End Sub

    ''' <summary>
    ''' A threshold of 0 counts as not set, so both Heating and Cooling must be non-zero before
    ''' anything is saved or read.
    ''' </summary>
    Private Sub DémarrerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DémarrerToolStripMenuItem.Click
        Dim reponse As MsgBoxResult
        If Altitude.Text = "" Then
            reponse = MsgBox("Altitude non renseignée",
                       MsgBoxStyle.Critical, "Erreur") : Exit Sub
        End If
        If Heating.Value = 0 Then
            reponse = MsgBox("'Chauffer si' non validé",
                   MsgBoxStyle.Critical, "Erreur")
            Exit Sub
        End If
        If Cooling.Value = 0 Then
            reponse = MsgBox("'Refroidir si' non validé",
                   MsgBoxStyle.Critical, "Erreur")
            Exit Sub
        End If
        Db.Altitude = Altitude.Text
        Sauve_ini()
        If I_tri = False Then
            I_fichier = TrieFichiers()
            I_fich = I_fichier
            NomFich.Text = I_fich
        End If
        CumulusDll.NomFich = NomFich.Text
        Pluie_Tot = GetPluietot() - I_PluieInit
        PluieTot = True
        running = isRunning(True)
        StatusLed.Image = My.Resources.led_vert
        ' This first MaJ_textB runs while LastDBTstamp may still read "0", so it fetches the
        ' stored timestamp through GetRecTs. That gives Lit_Fichier the right starting point
        ' through CumulusDll.LastDBTstamp.
        MaJ_textB()
        CumulusDll.LastDBTstamp = LastDBTstamp.Text
        Lit_Fichier()
        ' After reading, the displayed timestamps come from the new DataRecord and are passed back
        ' to CumulusDll for the next read.
        MaJ_textB()
        Affiche_Data()
        CumulusDll.LastDBTstamp = LastDBTstamp.Text
        If running = False Then Exit Sub
        I_Out = False ' sortie possible
    End Sub

    Private Sub AutomatiqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutomatiqueToolStripMenuItem.Click
        I_auto = AutomatiqueToolStripMenuItem.CheckState
        Sauve_ini()
    End Sub

    ''' <summary>
    ''' Start sequence used for automatic start from Formexe_Load. It skips the altitude and
    ''' threshold checks of the Démarrer menu item and also loads the yearly rain total.
    ''' </summary>
    Private Sub Demarrer()
        If I_tri = False Then
            I_fichier = TrieFichiers()
            NomFich.Text = I_fichier
        End If
        I_fich = I_fichier
        CumulusDll.NomFich = I_fichier
        Sauve_ini()
        Db.Altitude = Altitude.Text
        CumulusDll.NomFich = I_fichier
        Pluie_Tot = GetPluietot() - I_PluieInit
        Pluie_annuelle = GetPluieAn()
        PluieTot = True
        running = isRunning(True)
        StatusLed.Image = My.Resources.led_vert
        Try
            ' Any exception from turning the displayed timestamp into CumulusDll.LastDBTstamp is
            ' ignored, so an automatic start goes on to read the file anyway.
            CumulusDll.LastDBTstamp = LastDBTstamp.Text
        Catch exc As Exception

        End Try

        Lit_Fichier()
        Affiche_Data()
        MaJ_textB()
        CumulusDll.LastDBTstamp = LastDBTstamp.Text
        If running = False Then Exit Sub
        I_Out = False ' sortie possible
    End Sub
    ''' <summary>
    ''' Looks mmm up in the current culture's abbreviated month names and returns a two-digit month
    ''' number. For example, with an English culture "Mar" is at index 2, so 2 + 1 gives "03". A
    ''' name that is not found gives IndexOf -1, which becomes "00".
    ''' </summary>
    Private Function GetMonthNumberFromAbbreviation(ByVal mmm As String) As String
        Dim n As String
        ' Get the abbreviated month names of the current culture.
        Dim dtfi As DateTimeFormatInfo = _
            System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat
        Dim monthNames() As String = dtfi.AbbreviatedMonthNames
        ' Find the numeric value of the month name.
        n = (Array.IndexOf(monthNames, mmm) + 1).ToString("0#")
        Return n
    End Function
    ''' <summary>
    ''' Converts the other way, returning MonthName's abbreviated name for month mm in the current
    ''' culture.
    ''' </summary>
    Private Function GetMontAbbreviationFromNumber(ByVal mm As Integer) As String
        Dim s As String

        s = MonthName(mm, True)
        Return s
    End Function

    Private Sub NomFich_TextChanged(sender As Object, e As EventArgs) Handles NomFich.TextChanged

    End Sub

    ''' <summary>
    ''' Clearing running also makes any tick already queued exit without restarting Timer2.
    ''' </summary>
    Private Sub ArrêterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArrêterToolStripMenuItem.Click
        GroupVWS.Enabled = True
        StatusLed.Image = My.Resources.led_orange
        running = isRunning(False)
        Timer2.Stop()
    End Sub

    Private Sub QuitteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitteToolStripMenuItem.Click
        Quitte_prog()
    End Sub

    Private Sub CacherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CacherToolStripMenuItem.Click
        NotifyIcon2.Visible = True 'Hides when the app is first run
        Me.Hide()
    End Sub

    Private Sub BaseDeDonnéesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BaseDeDonnéesToolStripMenuItem.Click
        ParamDB.ShowDialog()
    End Sub

    Private Sub AProposToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AProposToolStripMenuItem.Click
        Dim s As String
        s = "Application: " & My.Application.Info.AssemblyName & vbCrLf
        s &= "Version: " & My.Application.Info.Version.ToString & vbCrLf
        s &= "Path: " & System.Windows.Forms.Application.StartupPath & vbCrLf
        s &= "Company: " & System.Windows.Forms.Application.CompanyName & vbCrLf : s &= "Groupe de produits: " & "DATA2SQL" & vbCrLf
        s &= "Product: " & System.Windows.Forms.Application.ProductName & vbCrLf
        MessageBox.Show(s)
    End Sub

    ''' <summary>
    ''' When F65 is true, both thresholds are locked to F2C(65.0) and their inputs are disabled.
    ''' Setting each Value also raises its ValueChanged handler, which writes the same figure into
    ''' TriggerHeat or TriggerCool. When F65 is false, only the inputs are re-enabled; the values
    ''' stay as they are.
    ''' </summary>
    Private Sub WLLoad(ByVal F65 As Boolean)
        If F65 Then
            GroupBox3.Enabled = False
            Heating.Enabled = False
            Cooling.Enabled = False
            Cooling.Value = F2C(65.0)
            Heating.Value = F2C(65.0)
            TriggerHeat = F2C(65.0)
            TriggerCool = F2C(65.0)
        Else
            GroupBox3.Enabled = True
            Heating.Enabled = True
            Cooling.Enabled = True
        End If
    End Sub

    Private Sub WL_CheckedChanged(sender As Object, e As EventArgs) Handles WL.CheckedChanged
        WLLoad(WL.Checked)
    End Sub

    ''' <summary>
    ''' Copies the current DataRecord into the display labels. Rain is rounded to one decimal, so
    ''' 2.36 shows as 2.4. DoEvents lets the labels repaint while the read cycle is still running.
    ''' </summary>
    Public Sub Affiche_Data()
        With DataRecord
            ABaro.Text = VN(.sealevelpressure).ToString
            AGust.Text = .hiWindSpeed.ToString
            AWind.Text = .windSpeed.ToString
            ADir.Text = .windDirection.ToString
            Auv.Text = .UV.ToString
            ARad.Text = .solarRad.ToString
            APlu.Text = Math.Round(.rain, 1).ToString
            APluJ.Text = .rain_daily.ToString
            ATemp.Text = .outsideTemp.ToString 'outsideTemp
            AHum.Text = .outsideHum.ToString
        End With
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' "0" in LastDBTstamp means no timestamp is known yet, so both boxes are filled from GetRecTs.
    ''' Otherwise they show the packed time and the time-zone date of the record just read.
    ''' </summary>
    Public Sub MaJ_textB()
        If LastDBTstamp.Text = "0" Then
            LastDBRecTZ.Text = GetRecTs().Recdatetz.ToString
            LastDBTstamp.Text = GetRecTs().Tstamp.ToString
        Else
            LastDBTstamp.Text = DataRecord.packedTime.ToString
            LastDBRecTZ.Text = DataRecord.recdateTZ.ToString
        End If
        Application.DoEvents()
    End Sub

    Private Sub VisualiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualiseToolStripMenuItem.Click
        Dim SID As Integer
        SID = Shell("notepad.exe " & METEO_LOG, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub EffaceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffaceToolStripMenuItem.Click
        ' With AllDialogs the user is asked to confirm and the file goes to the Recycle Bin. A
        ' cancelled confirmation throws OperationCanceledException, and nothing is done.
        Try
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(METEO_LOG,
                    Microsoft.VisualBasic.FileIO.UIOption.AllDialogs,
                    Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
        Catch ex As OperationCanceledException
        End Try
    End Sub

    ''' <summary>
    ''' The timer is stopped first, so once running is false it stays stopped. While running, each
    ''' tick picks the newest file again, saves the INI, reads new lines and refreshes both
    ''' displays.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        If running = False Then Exit Sub
        Timer2.Start()
        If I_tri = False Then
            I_fichier = TrieFichiers()
            NomFich.Text = I_fichier
        End If
        I_fich = I_fichier
        CumulusDll.NomFich = I_fichier
        Sauve_ini()
        Lit_Fichier() 'lit nouvelle ligne
        MaJ_textB()
        Affiche_Data()
    End Sub

    ''' <summary>
    ''' Any value other than "led_rouge" shows the green LED.
    ''' </summary>
    Public Sub MajLed(ByVal led As String)
        If led = "led_rouge" Then
            StatusLed.Image = My.Resources.led_rouge
        Else
            StatusLed.Image = My.Resources.led_vert
        End If
    End Sub

    ''' <summary>
    ''' The dialog is filled with the current coefficient before it opens modally; Anemo below works
    ''' the same way.
    ''' </summary>
    Private Sub PluvioToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Pluvio.Coeff_pluvio.Text = I_CoeffPluie.ToString
        Pluvio.ShowDialog()
    End Sub

    Private Sub AnémoToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Anemo.Coeff_anemo.Text = I_CoeffVit
        Anemo.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns the full path of the most recently created file matching *log.txt in Db.I_RepIni;
    ''' for example, if a file created at 11:00 and one created at 10:00 are both present, the 11:00
    ''' file is returned. FileInfo.ToString gives back the path as built from GetFiles.
    ''' </summary>
    Private Function TrieFichiers() As String
        Dim path As String = Db.I_RepIni
        ' No folder chosen yet, or one that is gone, keeps the file already chosen.
        If Not Directory.Exists(path) Then Return I_fichier
        Dim fileArray As String() = System.IO.Directory.GetFiles(path, "*log.txt")
        Dim fileList As ArrayList = New ArrayList
        Dim crDateComparer As CreateTimeComparer
        crDateComparer = New CreateTimeComparer
        ' Get all files in the directory and add to array
        For Each fileName As String In fileArray
            fileList.Add(New FileInfo(fileName))
        Next
        ' Sort using our custom IComparer implementation
        fileList.Sort(crDateComparer)
        ' A folder with no file ending in log.txt keeps the file already chosen.
        If fileList.Count = 0 Then Return I_fichier
        ' A newer file replaces the current one, so LigneNr is reset to 0 and the new file is read
        ' from its first line.
        If fileList(0).ToString <> I_fichier Then LigneNr = 0
        Return fileList(0).ToString 'TrieFichiers
    End Function

    ' Implements IComparer to allow your ArrayList to be sorted by creation time, newest first.
    Private Class CreateTimeComparer
        Implements IComparer
        Function Compare(x As Object, y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' Negating DateTime.Compare reverses the order: when x was created later than y,
            ' Compare returns a positive number, which becomes negative here, so x sorts first.
            Return -DateTime.Compare(CType(x, System.IO.FileInfo).CreationTime, CType(y, System.IO.FileInfo).CreationTime)
        End Function
    End Class
End Class
