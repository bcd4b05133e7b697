''' <summary>
''' The jobs through the program's own forms and CumulusDll, against the local MariaDB (table
''' cumulus_test, made like schema.sql's), under Xvfb.
''' </summary>
Public Class JobsTests
    Private Shared ReadOnly Dossier As String = Path.Combine(Path.GetTempPath(), "cumulus2sql-tests")
    Private Const Ligne1 As String = "16/12/26;10:00;5,2;80;2,1;3,5;6,0;100;0,0;0,0;1015,3;12,4;20,1;45;7,0;4,1;5,2;1,0;120;0,1;0,5;4,0"
    Private Const Ligne2 As String = "16/12/26;10:10;17,0;79;2,2;4,0;7,5;200;0,2;0,2;1015,1;12,6;20,2;45;8,0;4,5;5,6;1,2;130;0,1;0,6;4,4"
    Private Const Ligne3 As String = "16/12/26;10:20;4,9;82;2,0;2,5;5,0;350;0,0;0,2;1014,9;12,6;20,0;46;6,0;3,9;4,9;0,8;110;0,1;0,6;3,8"
    Private ReadOnly Fenetre As Formexe

    ''' <summary>
    ''' Each test gets a fresh instance, and this constructor resets the state that Formexe,
    ''' CumulusDll and the DB module keep in shared globals. The fr-FR culture makes the comma in
    ''' the sample lines the decimal separator, and all settings, log and copy files go into a wiped
    ''' temporary folder.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        If Directory.Exists(Dossier) Then Directory.Delete(Dossier, True)
        Directory.CreateDirectory(Dossier)
        METEO_INI = Path.Combine(Dossier, "c.ini")
        METEO_DB = Path.Combine(Dossier, "db.ini")
        METEO_LOG = Path.Combine(Dossier, "c.log")
        METEO_COPY = Path.Combine(Dossier, "copie.txt")
        DB.db.I_type_acces = False
        DB.db.I_drv = "MariaDB Unicode"
        DB.db.I_host = "localhost"
        DB.db.I_port = "3306"
        DB.db.I_db = "meteo"
        DB.db.I_user = "cumulus"
        DB.db.I_pw = "cumulus"
        DB.db.I_table = "cumulus_test"
        DB.db.I_RepIni = Dossier
        ' Clearing the previous record means rain_daily starts from the row's own rain and does
        ' not add to a record left by an earlier test.
        DB.db.Old_datarecord = Nothing
        I_CoeffPluie = 1 : I_CoeffVit = 1 : I_CoeffGir = 0 : I_auto = 0
        ' The test table copies the columns of cumulus. The trigger left by the
        ' unreachable-database test is dropped and old rows are deleted, so that counts start at
        ' zero.
        Sql("CREATE TABLE IF NOT EXISTS cumulus_test LIKE cumulus")
        Sql("DROP TRIGGER IF EXISTS refus")
        Sql("DELETE FROM cumulus_test")
        Fenetre = Cumulus2SQL.My.MyProject.Forms.Formexe
        Fenetre.LastDBTstamp.Text = ""
        ' Stopping through the menu and then stopping Timer2 keeps a timer from an earlier test
        ' from loading lines while this test is running.
        Fenetre.ArrêterToolStripMenuItem.PerformClick()
        Fenetre.Timer2.Stop()
        CumulusDll.LigneNr = 0
    End Sub

    Private Shared Function Sql(requete As String) As Object
        ' Option 67108864 (multiple statements) lets a trigger's body through the driver.
        Using cn As New OdbcConnection("Driver={MariaDB Unicode};Server=localhost;Port=3306;Database=meteo;Uid=cumulus;Pwd=cumulus;Option=67108864;")
            cn.Open()
            Return New OdbcCommand(requete, cn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' rang is zero-based, with rows ordered by packedTime ascending, so 0 is the oldest stored
    ''' row.
    ''' </summary>
    Private Shared Function Champ(colonne As String, rang As Integer) As Double
        Return Sql("SELECT " & colonne & " FROM cumulus_test ORDER BY packedTime LIMIT 1 OFFSET " & rang)
    End Function

    Private Shared Sub EcritLog(ParamArray lignes() As String)
        ' Every call appends, so a second call stands for lines that Cumulus added after loading
        ' started.
        File.AppendAllText(Path.Combine(Dossier, "dec26log.txt"), String.Join(vbCrLf, lignes) & vbCrLf)
    End Sub

    Private Sub Demarrer()
        Fenetre.DémarrerToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Tick()
        ' Calling the private Tick handler through reflection runs one timer pass on the test
        ' thread, so the test does not wait for the interval.
        GetType(Formexe).GetMethod("Timer2_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(Fenetre, {Fenetre.Timer2, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Demarrer_stores_each_line_with_its_values_once_and_Arreter_stops()
        EcritLog(Ligne1, Ligne2)
        I_CoeffVit = 2 : I_CoeffGir = 1
        Fenetre.Altitude.Text = "100"
        Fenetre.Heating.Value = 16
        Fenetre.Cooling.Value = 16
        Demarrer()

        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM cumulus_test"))
        ' The expected speed and direction assume the coefficients set above, a speed factor of 2
        ' and a vane offset of one 22.5° step.
        Assert.Equal(28.8, Champ("windSpeed", 1), 3)
        Assert.Equal(225.0, Champ("windDirection", 1), 3)
        Assert.Equal(12.4, Champ("rain", 0), 3)
        Assert.Equal(0.2, Champ("rain", 1), 3)
        ' Both rows fall on the same day in recdateTZ, so Calcul_standards gives 12.4 + 0.2 =
        ' 12.6.
        Assert.Equal(12.6, Champ("rain_daily", 1), 3)
        ' With Heating at 16 and a ten-minute archiveInterval, (16 − 5.2) × 10 / 1440 = 0.075. The
        ' second row at 17 °C gives 0 heating and (17 − 16) × 10 / 1440 ≈ 0.006944 cooling.
        Assert.Equal(0.075, Champ("heatingDegreeDays", 0), 4)
        Assert.Equal(0.0, Champ("heatingDegreeDays", 1), 4)
        Assert.Equal(0.006944, Champ("coolingDegreeDays", 1), 4)
        ' 1015.1 × (1 − 0.0065 × 100 / 288.15)^5.255 ≈ 1003.12 at the altitude of 100.
        Assert.Equal(1003.12, Champ("pressure", 1), 1)
        ' Traite_MinMax spans the hour that ends at the second row, which takes in both rows, so
        ' the maximum is 17 and the minimum is 5.2.
        Assert.Equal(17.0, Champ("hiOutsideTemp", 1), 3)
        Assert.Equal(5.2, Champ("lowOutsideTemp", 1), 3)
        Assert.Equal("17", Fenetre.ATemp.Text)
        Assert.Equal(Sql("SELECT MAX(packedTime) FROM cumulus_test").ToString, Fenetre.LastDBTstamp.Text)
        Assert.Equal("202612161010", Fenetre.LastDBRecTZ.Text)

        Fenetre.ArrêterToolStripMenuItem.PerformClick()
        Assert.False(DB.db.running)
        Assert.False(Fenetre.Timer2.Enabled)
        ' Starting again after a stop must skip the rows whose packedTime is already stored, so
        ' the count stays at 2.
        Demarrer()
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM cumulus_test"))
    End Sub

    <Fact>
    Public Sub Lines_with_comma_fields_and_dot_decimals_are_read_alike()
        ' Commas become dots before semicolons become commas. In the other order every separator
        ' would end up as a dot.
        EcritLog(Ligne1.Replace(",", ".").Replace(";", ","))
        Demarrer()
        Assert.Equal(5.2, Champ("outsideTemp", 0), 3)
        Assert.Equal(1015.3, Champ("sealevelpressure", 0), 3)
        Assert.Equal(12.6, Champ("windSpeed", 0), 3)
    End Sub

    <Fact>
    Public Sub Each_Timer2_tick_stores_the_lines_added_since()
        EcritLog(Ligne1)
        Demarrer()
        EcritLog(Ligne2, Ligne3)
        Tick()
        Assert.Equal(3L, Sql("SELECT COUNT(*) FROM cumulus_test"))
        Assert.Equal(0.0, Champ("windDirection", 2), 3)
    End Sub

    <Fact>
    Public Sub Loading_waits_for_an_unreachable_database_then_goes_on()
        EcritLog(Ligne1, Ligne2)
        Fenetre.Sauve_ini()
        Fenetre.Show()
        Fenetre.Heating.Value = 20
        Fenetre.Cooling.Value = 16
        ' With running set, Connexion_DB writes connection failures to the log and shows no
        ' message box.
        DB.db.running = True
        ' The trigger deletes its single flag row and then signals, so only the first insert is
        ' refused. MyISAM does not roll back, so the DELETE survives the failed insert.
        Sql("CREATE OR REPLACE TABLE refus (n INT) ENGINE=MyISAM")
        Sql("INSERT INTO refus VALUES (1)")
        Sql("CREATE TRIGGER refus BEFORE INSERT ON cumulus_test FOR EACH ROW BEGIN IF (SELECT COUNT(*) FROM refus) > 0 THEN DELETE FROM refus; SIGNAL SQLSTATE '45000'; END IF; END")
        ' Port 1 makes every connection fail. The one-shot timer restores 3306 after a second, and
        ' the tick is expected to wait for that before storing both rows.
        DB.db.I_port = "1"
        Using retour As New Threading.Timer(Sub(etat) DB.db.I_port = "3306", Nothing, 1000, Threading.Timeout.Infinite)
            Tick()
        End Using
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM cumulus_test"))
        ' Heating is 20 here, so (20 − 5.2) × 10 / 1440 ≈ 0.10278.
        Assert.Equal(0.10278, Champ("heatingDegreeDays", 0), 4)
        Assert.Equal(0.006944, Champ("coolingDegreeDays", 1), 4)
        ' The driver's connection error reaches the log through Connexion_DB.
        Assert.Contains("Can't connect", File.ReadAllText(METEO_LOG))
        Fenetre.EffaceToolStripMenuItem.PerformClick()
        Assert.False(File.Exists(METEO_LOG))
    End Sub

    <Fact>
    Public Sub Start_reads_the_settings_that_were_saved()
        EcritLog(Ligne1)
        ' The first form is disposed before the second one opens, so only what was written to the
        ' settings files can carry over to it.
        Using reglage As New Formexe
            reglage.Altitude.Text = "150"
            reglage.WL.Checked = True
            reglage.AutomatiqueToolStripMenuItem.PerformClick()
        End Using
        Using demarrage As New Formexe
            demarrage.Show()
            Assert.Equal("150", demarrage.Altitude.Text)
            Assert.True(demarrage.WL.Checked)
            Assert.False(demarrage.Heating.Enabled)
            Assert.Equal(18.33, DB.db.TriggerHeat, 2)
            Assert.Equal(1L, Sql("SELECT COUNT(*) FROM cumulus_test"))
            Assert.False(demarrage.Visible)
            Assert.True(demarrage.NotifyIcon2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Database_dialog_saves_server_settings_and_coefficients()
        Dim dialogue As ParamDB = Cumulus2SQL.My.MyProject.Forms.ParamDB
        dialogue.Show()
        dialogue.host.Text = "localhost"
        dialogue.driver.SelectedItem = "MariaDB Unicode"
        dialogue.CoeffPluvio.Text = ""
        dialogue.CoeffPluvio.Text = "1,5"
        dialogue.CoeffAnémo.Text = "2"
        dialogue.CoeffGir.Value = 3
        dialogue.OK.PerformClick()
        ' Resetting the globals after saving shows that the values checked below come from the
        ' file read back by Lit_DB.
        I_CoeffPluie = 1 : I_CoeffVit = 1 : I_CoeffGir = 0 : DB.db.I_drv = ""

        Dim relue As New ParamDB
        relue.Lit_DB()
        Assert.Equal("localhost", relue.host.Text)
        Assert.Equal("MariaDB Unicode", DB.db.I_drv)
        Assert.Equal(1.5F, I_CoeffPluie)
        Assert.Equal(2.0F, I_CoeffVit)
        Assert.Equal(3, I_CoeffGir)
    End Sub

    <Fact>
    Public Sub A_listed_DSN_is_chosen_and_connects()
        Dim dialogue As New ParamDB
        dialogue.RadioButton2.Checked = True
        ' A system DSN named Cumulus2SQL has to exist on the test machine for this test.
        Assert.Contains("Cumulus2SQL", dialogue.ListDSN.Items.Cast(Of String))
        dialogue.ListDSN.SelectedItem = "Cumulus2SQL"
        Assert.Equal("MariaDB Unicode", DB.db.I_drv)
        Assert.True(dialogue.Test_Connection())
    End Sub

    <Fact>
    Public Sub A_missing_log_is_not_taken_for_a_file_and_its_copy_is_given_up()
        Assert.False(CumulusDll.Date_fichier(""))
        CumulusDll.NomFich = Path.Combine(Dossier, "absent.txt")
        Assert.False(CumulusDll.Date_fichier(CumulusDll.NomFich))
        ' copy_Fichier runs on a separate task so that a copy stuck retrying a missing file fails
        ' the 30-second wait instead of hanging the run.
        Dim copie = Threading.Tasks.Task.Run(Sub() GetType(CumulusDll).GetMethod("copy_Fichier", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing))
        Assert.True(copie.Wait(30000))
    End Sub

    <Fact>
    Public Sub Demarrer_keeps_the_chosen_log_when_the_folder_has_none_and_waits_past_a_blank_last_line()
        ' The blank line ends the log, and the folder in I_RepIni holds no log, so the file chosen
        ' in I_fichier has to stay selected.
        EcritLog(Ligne1, "")
        I_fichier = Path.Combine(Dossier, "dec26log.txt")
        DB.db.I_RepIni = Directory.CreateDirectory(Path.Combine(Dossier, "vide")).FullName
        Demarrer()
        Assert.Equal(I_fichier, Fenetre.NomFich.Text)
        Assert.True(Fenetre.Timer2.Enabled)
        Fenetre.ArrêterToolStripMenuItem.PerformClick()
        DB.db.I_RepIni = ""
        Demarrer()
        Assert.Equal(I_fichier, Fenetre.NomFich.Text)
    End Sub

    <Fact>
    Public Sub Anemometer_coefficient_typed_with_a_dot_is_read_under_a_dot_culture()
        ' Under en-US the dot is already the decimal separator, so the replacement in OK_Click
        ' leaves "1.5" unchanged for CSng.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim anemometre As New Anemo
        anemometre.Show()
        anemometre.Coeff_anemo.Text = "1.5"
        anemometre.OK.PerformClick()
        Assert.Equal(1.5F, I_CoeffVit)
    End Sub
End Class
