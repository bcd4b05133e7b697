' Reads a weather log: it copies the log to METEO_COPY, looks at the date on the last line to see
' if new data exists, then works through the lines from LigneNr onward. For each data line it
' fills the shared DataRecord and passes it to DB.db to be stored and for the display to update.
' The shared LigneNr records where the next call starts, and I_decim, taken from the last line,
' controls how decimal marks are handled. When a store step fails, Attente_DB blocks the caller
' and polls the connection with two timers. formexe.Timer2 is stopped while lines are read, and
' every exit after that restarts it except the one where running turns False inside the loop.
Imports System.IO

Public Class CumulusDll
#Region "variables"

    ''' <summary>The wait of kernel32's Sleep, without a Windows DLL.</summary>
    Public Shared Sub Sleep(ByVal dwMilliseconds As Integer)
        Threading.Thread.Sleep(dwMilliseconds)
    End Sub
    ''' <summary>
    ''' One structure is reused for every line. Each field assignment below swallows its own
    ''' exception, so a field that fails to convert keeps the value from the previous line.
    ''' </summary>
    Public Shared DataRecord As DB.db._DATARECORD
    Public Shared lastTimestamp As String
    Public Shared NomFich As String
    Public Shared I_decim As Boolean
    Public Shared LastFichRecTZ As ULong
    Public Shared LastFichTstamp As ULong
    Public Shared LastDBTZ As ULong
    Public Shared LastDBTstamp As ULong
    Public Shared lastTimestampUnix As ULong
    Private Shared NumOfRows As Integer
    Public Shared D_F As DateTime
    Public Shared F_S As FileStream
    Public Shared FDate As Date
    Public Shared OldFDate As Date
    ''' <summary>
    ''' Index in Lignes where the next Lit_Fichier loop starts. It is set to each processed index
    ''' and the loop starts at it inclusively, so the last line handled is read again next time. For
    ''' example, if a run ends at i = 41, the next run starts at 41.
    ''' </summary>
    Public Shared LigneNr As Integer
    ''' <summary>
    ''' Both timers are one-shot (AutoReset False): DBwait fires after 5 s and LedWait after 2 s, so
    ''' the LED turns red before each connection check.
    ''' </summary>
    Public Shared DBwait As System.Timers.Timer
    Public Shared LedWait As System.Timers.Timer
    ''' <summary>
    ''' enAttente holds Attente_DB in its DoEvents loop until finTime clears it. connexionOK carries
    ''' the check result back to Attente_DB.
    ''' </summary>
    Shared enAttente, connexionOK As Boolean

#End Region
    ''' <summary>
    ''' Treats the value as Unix seconds in UTC, converts it to local time and formats it as
    ''' yyyyMMddHHmm. For example, 0 gives 197001010100 in a zone at UTC+1.
    ''' </summary>
    Public Shared Function Ts2DatTZ(ByRef _UnixTimeStamp As ULong) As String
        Dim RTD As New DateTime(1970, 1, 1, 0, 0, 0, 0)
        Return Format(RTD.AddSeconds(_UnixTimeStamp).ToLocalTime, "yyyyMMddHHmm")

    End Function
    ''' <summary>
    ''' Checks the connection every 5 s, up to 300 times (about 25 minutes), then asks the user; No
    ''' ends the process. It returns only after finTime sets connexionOK.
    ''' </summary>
    Public Shared Function Attente_DB() As Boolean
        Dim continuer As Boolean = True
        ' New timers and handlers are created on each call, so each call adds handlers only to its
        ' own pair.
        DBwait = New System.Timers.Timer
        AddHandler DBwait.Elapsed, AddressOf finTime
        LedWait = New System.Timers.Timer
        AddHandler LedWait.Elapsed, AddressOf finLed
        LedWait.AutoReset = False
        LedWait.Interval = 2000
        DBwait.AutoReset = False
        DBwait.Interval = 5000
        While continuer

            DBwait.Enabled = True
            LedWait.Enabled = True
            Dim reponse As MsgBoxResult
            For i As Integer = 1 To 300
                enAttente = True
                DBwait.Start()
                LedWait.Start()
                ' Pumps window messages until finTime clears enAttente, so the form stays
                ' responsive during each 5 s wait.
                While enAttente

                    Application.DoEvents()
                End While


                ' connexionOK is not reset on entry, so if running is False at a tick, the value
                ' left by an earlier call decides whether this returns.
                If connexionOK Then Return True
            Next
            DBwait.Enabled = False
            LedWait.Enabled = False
            reponse = MsgBox("Accès à la base de données KO. Attendre ?" + vbCr, MsgBoxStyle.YesNo, "Attente accès DB")
            ' Yes goes back to the top of the While, where both timers are re-enabled and another
            ' 300 rounds begin.
            If reponse = MsgBoxResult.Yes Then continuer = True Else System.Diagnostics.Process.GetCurrentProcess().Kill()
        End While
        Return True

    End Function
    Private Shared Sub finLed(sender As Object, e As EventArgs)

        ' A timer's thread: the program's own window is set on its own thread.
        Dim fenetre As Formexe = Application.OpenForms.OfType(Of Formexe)().First()
        ' First throws if no Formexe form is open, and that exception is raised on the timer's
        ' thread. BeginInvoke only queues the image change on the form's thread and does not wait
        ' for it.
        fenetre.BeginInvoke(Sub() fenetre.StatusLed.Image = My.Resources.led_rouge)
        LedWait.Stop()

        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' connexionOK becomes True when TraitConnect returns True, which ends Attente_DB; while
    ''' running is False it keeps its value.
    ''' </summary>
    Private Shared Sub finTime(sender As Object, e As EventArgs)

        DBwait.Stop()
        If DB.db.running Then
            If DB.db.TraitConnect Then
                connexionOK = True
            Else
                connexionOK = False
            End If
        End If
        ' Cleared after connexionOK is written, so Attente_DB reads the new result as soon as its
        ' loop ends.
        enAttente = False
    End Sub
    ''' <summary>
    ''' The log is always read from METEO_COPY; the copy is tried up to five times, 1 s apart.
    ''' </summary>
    Private Shared Sub copy_Fichier()
        Dim continuer As Boolean = True
        Dim essais As Integer = 0

        While continuer

            Try
                If My.Computer.FileSystem.FileExists(METEO_COPY) Then
                    ' The old copy is deleted before copying, so if this fails, the attempt counts
                    ' as one of the five.
                    Kill(METEO_COPY)
                End If
                My.Computer.FileSystem.CopyFile(NomFich, METEO_COPY, True)

                continuer = False
            Catch ex As Exception
                essais += 1
                ' After the fifth failure the loop ends with no fresh copy. Lit_Fichier then
                ' relies on its History_exists(METEO_COPY) check.
                If essais = 5 Then continuer = False
                Sleep(1000)
            End Try
            Application.DoEvents()
        End While


    End Sub
    ''' <summary>
    ''' Each call reads the whole copy again but stores only lines whose time is later than what
    ''' storage already holds. A line that throws is reported and skipped without stopping the loop.
    ''' </summary>
    Public Shared Sub Lit_Fichier()
        Dim Flux As FileStream = Nothing
        Dim sr As StreamReader
        Dim f_nbr As Integer
        Dim meteo As String
        Dim Lignes As String()
        Dim i As Integer
        Dim derniere_ligne As String
        Dim convrecdate As DateTime
        Dim datas As String()
        Dim I_Diff As Long
        Try
            DB.db.TestTS1()
            DB.db.LastDBTstamp = DB.db.TstampInit
            formexe.MajLed("led_vert")
        Catch ex As Exception
            ' When the first check fails and retry is set, the LED goes red and Attente_DB blocks
            ' until the connection comes back or the process is ended.
            If DB.db.retry Then
                formexe.MajLed("led_rouge")
                Attente_DB()
                formexe.MajLed("led_vert")
            End If

        End Try
        'OK fichier historique existe 
        If Not History_exists(NomFich) Then
            Exit Sub
        End If
        If Not DB.db.running Then Return
        FDate = File.GetLastWriteTime(NomFich)
        If DB.db.I_drv = Nothing Then
            Exit Sub
        End If
        ' OK FichieR DB existe 
        DB.db.TestTS1()
        DB.db.LastDBTstamp = DB.db.TstampInit
        ' The data is read from the copy, not from NomFich itself.
        copy_Fichier()
        If Not History_exists(METEO_COPY) Then
            Exit Sub
        End If
        If Not DB.db.running Then Return
        Try
            formexe.Timer2.Stop()
            ' FileShare.Read lets other readers open the copy while it is being read.
            Flux = New FileStream(METEO_COPY, FileMode.Open, FileAccess.Read, FileShare.Read)
            sr = New StreamReader(Flux)
            ' A file that ends in CRLF gives an empty last element. For example, "a" CRLF "b" CRLF
            ' splits into {"a","b",""}, so UBound is 2 and the last record is Lignes(1).
            Lignes = Split(sr.ReadToEnd, vbCrLf)
            sr.Close()
        Catch ex As Exception

            Try
                ' Flux is still Nothing if the FileStream constructor threw; the inner Try absorbs
                ' the error from Dispose.
                Flux.Dispose()
            Catch ex2 As Exception

            End Try
            formexe.Timer2.Start()
            Exit Sub
        End Try
        ' Fermeture du
        Flux.Dispose()
        formexe.Timer2.Stop()
        'lit la dernière ligne
        sr.Close()
        Dim delim As String = ""
        ' An empty log, or a last line that is blank or has no date, is read again at the next tick.
        Try
        f_nbr = UBound(Lignes)
        derniere_ligne = Lignes(f_nbr - 1)
        ' Delimiter rules: a last line with both "." and "," uses comma fields with dot decimals.
        ' Any line with ";" uses semicolon fields, and I_decim is True when it also contains ",".
        ' With none of these, delim stays empty, Split returns the whole line, and datas(1) throws
        ' into the Catch.
        If derniere_ligne.Contains(".") And
            derniere_ligne.Contains(",") Then
            I_decim = False
            delim = ","
        End If
        If derniere_ligne.Contains(";") Then
            delim = ";"
            If derniere_ligne.Contains(",") Then
                I_decim = True
            Else
                I_decim = False
            End If
        End If
        datas = Split(derniere_ligne, delim)

        ' The first field is read by position: characters 0-1 are the day, 3-4 the month and 6-7
        ' the two-digit year. For example, "05/03/24" with "10:30" becomes "2024-03-05 10:30:00".
        meteo = "20" & datas(0).Substring(6, 2) & "-" & datas(0).Substring(3, 2) & "-" & datas(0).Substring(0, 2) & " " & datas(1) & ":00"

        convrecdate = Convert.ToDateTime(meteo) ' note, this could throw!
        Catch ex As Exception
            formexe.Timer2.Start()
            Exit Sub
        End Try

        Dim recorddate As Date
        recorddate = convrecdate.ToUniversalTime
        ' The yyyyMMddHHmm string is converted to ULong implicitly, for example 202403050930.
        Dim lastest_rec As ULong = (recorddate.ToString("yyyyMMddHHmm"))

        Dim lastest_datTS As ULong = DB.db.Dat2Ts(lastest_rec) + 3600
        ' If storage already holds a time at or after the last line's time, nothing is written and
        ' Timer2 resumes.
        If DB.db.LastDBTstamp >= lastest_datTS Then
            formexe.Timer2.Start()

            Exit Sub
        End If

        DB.db.Connexion_DB()
        DB.db.Last_DB_DATA()
        DB.db.DéConnexion_DB()

        '        Recalcul max min de la dernière heure +les valeurs ne se suivent pas
        For i = LigneNr To f_nbr - 1
            Try

                ' Lecture de la ligne i 
                derniere_ligne = Lignes(i)
                Dim datas2 As String() = Split(derniere_ligne, delim)
                For Ictr As Integer = 0 To datas2.Length - 1
                    ' "NaN" becomes "0", and when I_decim is False dots become commas, so every
                    ' field uses a comma decimal mark before the conversions below.
                    If datas2(Ictr) = "NaN" Then datas2(Ictr) = "0"
                    If Not I_decim Then
                        datas2(Ictr) = datas2(Ictr).Replace(".", ",")
                    End If


                Next
                'Si la date du capteur est corrompu (0) la ligne est ignorée
                datas2(0) = datas2(0).Trim
                ' The header line, whose first field is "Date", is not stored.
                If datas2(0) <> "Date" Then


                    meteo = "20" & datas2(0).Substring(6, 2) & "-" & datas2(0).Substring(3, 2) & "-" & datas2(0).Substring(0, 2) & " " & datas2(1) & ":00"
                    Console.WriteLine(meteo)

                    convrecdate = Convert.ToDateTime(meteo) ' note, this could throw!

                    recorddate = convrecdate.ToUniversalTime
                    ' recdateTZ keeps the local time of the line and recdate the UTC time;
                    ' packedTime is derived from the UTC form.
                    DataRecord.recdateTZ = convrecdate.ToString("yyyyMMddHHmm")
                    DataRecord.recdate = recorddate.ToString("yyyyMMddHHmm")
                    DataRecord.packedTime = DB.db.Dat2Ts(DataRecord.recdate) + 3600

                    ' Si le capteur revient après une panne traiter les 
                    'données qui sont présentes dans le capteur

                    If DB.db.LastDBTstamp < lastest_datTS And DataRecord.packedTime > DB.db.Old_datarecord.packedTime Then

                        'Transfert données capteur dans SQL ( pas de données manquantes donc pas de 
                        'génération d'enregistrement NaN)

                        I_Diff = ((DataRecord.packedTime - DB.db.LastDBTstamp) / 60)
                        ' I_Diff is the number of minutes since the last stored time; for example,
                        ' a gap of 600 s gives 10. A result of 0 or above 255 is replaced by 10. A
                        ' line with an empty humidity field skips every field update, yet the
                        ' record below is still stored with the previous values.
                        If I_Diff >= 0 And datas2(3) <> "" Then
                            If I_Diff > 255 Or I_Diff = 0 Then
                                I_Diff = 10
                            End If

                            DataRecord.archiveInterval = I_Diff

                            DB.db.DataRecordLive = DataRecord.packedTime
                            Try

                                DataRecord.outsideTemp = datas2(2)
                            Catch ex As Exception

                            End Try
                            Try

                                DataRecord.outsideHum = datas2(3)
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.prose = datas2(4)
                            Catch ex As Exception

                            End Try
                            Try
                                ' Both wind speeds are scaled by 3.6 and then by I_CoeffVit.
                                DataRecord.windSpeed = CSng(CSng(datas2(5)) * 3.6) * I_CoeffVit
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.hiWindSpeed = CSng(CSng(datas2(6)) * 3.6) * I_CoeffVit
                            Catch ex As Exception

                            End Try
                            Try
                                ' Snaps the direction to 22.5-degree steps, shifts it by
                                ' I_CoeffGir steps and wraps it at 360. For example, 100 gives
                                ' round(4.44) = 4, which is 90; with I_CoeffGir = 1 it becomes
                                ' 112.5.
                                DataRecord.windDirection = CSng(CSng(Math.Round(CSng(datas2(7)) / 22.5, 0) * 22.5) + (I_CoeffGir * 22.5)) Mod 360
                            Catch ex As Exception

                            End Try

                            Try
                                DataRecord.hiRainRate = datas2(8)
                            Catch ex As Exception

                            End Try

                            Try
                                DataRecord.sealevelpressure = datas2(10)
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.insideTemp = datas2(12)
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.insideHum = datas2(13)
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.rain_total = datas2(11)
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.windchill = datas2(15)
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.outheatindex = datas2(16)
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.UV = datas2(17)
                            Catch ex As Exception

                            End Try

                            Try
                                DataRecord.solarRad = datas2(18)
                            Catch ex As Exception

                            End Try
                            Try
                                DataRecord.ET = datas2(19)
                            Catch ex As Exception

                            End Try


                            Try
                                DataRecord.virtualtemperature = datas2(21)
                            Catch ex As Exception

                            End Try
                            'Calcul de la pluie
                            If DataRecord.rain_total > DB.db.Old_datarecord.rain_total Then
                                If DB.db.Old_datarecord.rain_total = 0 Then
                                    DataRecord.rain = Math.Round(DataRecord.rain_total * I_CoeffPluie, 1)
                                Else
                                    DataRecord.rain = Math.Round((DataRecord.rain_total - DB.db.Old_datarecord.rain_total) * I_CoeffPluie, 1)
                                End If

                            ElseIf DB.db.Old_datarecord.rain_total < DataRecord.rain_total Then

                                DataRecord.rain = 1 * I_CoeffPluie

                            Else
                                DataRecord.rain = 0

                            End If
                        End If

                        DB.db.DataRecord = DataRecord
                        DB.db.Connexion_DB()
                        DB.db.Calcul_standards()
                        ' When storing fails, the LED goes red, Attente_DB waits for the
                        ' connection, and the store is called once more.
                        If Not DB.db.scharge_DB() Then
                            formexe.MajLed("led_rouge")
                            Attente_DB()
                            formexe.MajLed("led_vert")
                            DB.db.scharge_DB()
                        End If
                        DB.db.Traite_MinMax()
                        formexe.Affiche_Data()
                        DB.db.FinCharge()
                        ' Both timestamps move forward so the next line is compared against this
                        ' record.
                        DB.db.TstampInit = DB.db.DataRecord.packedTime
                        DB.db.LastDBTstamp = DataRecord.packedTime

                    End If
                End If


                ' When running turns False, the position is saved and the method returns without
                ' restarting Timer2.
                If Not DB.db.running Then
                    LigneNr = i

                    Return
                End If

                formexe.MaJ_textB()

            Catch ex As Exception
                ' The message shows a 1-based line number; LigneNr still moves past the bad line.
                MsgBox("Line " & i + 1 & " is not valid and will be skipped.")
            End Try
            LigneNr = i
        Next
        formexe.Timer2.Start()

    End Sub
    ''' <summary>
    ''' Reads yyyyMMddHHmm as local time, converts it to UTC and counts seconds since 1970. It adds
    ''' I_Offset.Seconds, which is only the seconds part of the offset and so 0 for offsets in whole
    ''' minutes. The Double result is converted to Long when it is returned.
    ''' </summary>
    Private Shared Function DatUTC2TS(recdate As String) As Long
        Dim Heure As DateTime
        Heure = New DateTime(recdate.Substring(0, 4), recdate.Substring(4, 2), recdate.Substring(6, 2), recdate.Substring(8, 2), recdate.Substring(10, 2), 0)
        Dim DatTS As DateTime = Heure.ToUniversalTime
        Dim K_TZ As System.TimeZone
        K_TZ = TimeZone.CurrentTimeZone
        Dim I_Offset As TimeSpan = K_TZ.GetUtcOffset(DatTS)

        Dim K_UnixTimeRef As New DateTime(1970, 1, 1)
        Dim fTS As TimeSpan = DatTS - K_UnixTimeRef
        Dim fTS2 As Double = fTS.TotalSeconds + I_Offset.Seconds

        Return fTS2
    End Function
    ''' <summary>
    ''' No time-zone conversion is applied. For example, 3600 gives 197001010100.
    ''' </summary>
    Private Shared Function TS2Dat(TS As ULong) As String
        Dim offset As New DateTime(1970, 1, 1)
        Dim Dt As DateTime

        Dt = offset.AddSeconds(TS)
        Return Dt.ToString("yyyyMMddHHmm")
    End Function
    ''' <summary>
    ''' Opens with FileMode.Open and keeps the stream in F_S. After a first failure it tries five
    ''' more times, 1 s apart. s passes 5 only when all five retries fail, because Exit For leaves
    ''' it between 1 and 5.
    ''' </summary>
    Private Shared Function Ouvre_histo(fichier As String) As Boolean
        Dim s As Short
        F_S = Nothing
        Dim open_ok As Boolean = False
        Dim reponse As MsgBoxResult

        Try

            F_S = System.IO.File.Open(fichier, IO.FileMode.Open)
            open_ok = True
        Catch ex As Exception

            For s = 1 To 5
                Sleep(1000)
                Try
                    F_S = System.IO.File.Open(fichier, IO.FileMode.Open)

                    open_ok = True

                    Exit For
                Catch ex2 As Exception

                End Try

            Next
            If s > 5 Then
                reponse = MsgBox("Problème : " + vbCr + "Le fichier est indisponible après 5 essais" + vbCr + "Vous pouvez choisir un autre fichier" + vbCr + " voulez-vous continuer ?", MsgBoxStyle.YesNo, "Problème sur " + fichier + "  :")

            End If

        End Try

        Return open_ok
    End Function
    ''' <summary>
    ''' Clears D_F before the check so a date from an earlier file is not kept. On failure it sets
    ''' running to False and returns False.
    ''' </summary>
    Public Shared Function History_exists(NomFich As String) As Boolean
        History_exists = False
        D_F = Nothing ' réinitialiser la date antérieure
        Dim reponse As MsgBoxResult
        If Not Date_fichier(NomFich) Then
            DB.db.running = False
            reponse = MsgBox("Fichier " + NomFich + "inaccessible !" + vbCr + "Terminer ?", MsgBoxStyle.YesNo, "Terminer ?")
            If True Then Exit Function

        End If
        History_exists = True
    End Function
    ''' <summary>
    ''' Tries up to five times, 100 ms apart, and sets D_F to the file's last write time on success.
    ''' After five failures it returns False, the initial value, having also slept after the last
    ''' try.
    ''' </summary>
    Public Shared Function Date_fichier(NomFich As String) As Boolean

        Dim FF As FileInfo

        Date_fichier = False

        For ii As Short = 1 To 5
            Try

                FF = New FileInfo(NomFich)
                If Not FF.Exists Then Throw New FileNotFoundException(NomFich)
                D_F = FF.LastWriteTime

                Return True

            Catch ex As Exception

            End Try

            Sleep(100)

        Next
    End Function
    Private Function lit_pluie() As Boolean
    End Function
End Class
