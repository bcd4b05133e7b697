Namespace Global.DB
    ''' <summary>
    ''' The database layer: the connection settings, the record being loaded and the SQL table of
    ''' the records (schema.sql), reached through ODBC.
    ''' </summary>
    Public Module db
#Region "variables"
        Public I_host, I_port, I_user, I_pw, I_db, I_table, I_drv, I_DSN As String
        ''' <summary>True: the connection goes through the DSN I_DSN.</summary>
        Public I_type_acces As Boolean
        Public Altitude As String
        ''' <summary>Folder of the Cumulus logs.</summary>
        Public I_RepIni As String
        Public TriggerHeat, TriggerCool As Single
        Public db As New Odbc.OdbcConnection
        Public running, retry As Boolean
        Public LastDBTstamp, TstampInit, DataRecordLive As Long
        Public DataRecord, Old_datarecord As _DATARECORD
        Public PluieTot As Boolean
        Public Pluie_Tot, I_PluieInit, Pluie_annuelle As Single
        Public Station, drv As String
        ''' <summary>Daylight-saving dates of the current year in the local zone.</summary>
        Public TSSaving As Globalization.DaylightTime

        ''' <summary>
        ''' One row of the table: each field is the column of the same name.
        ''' </summary>
        Public Structure _DATARECORD
            Public packedTime, recdate, recdateTZ As Long
            Public archiveInterval As Integer
            Public outsideTemp, hiOutsideTemp, lowOutsideTemp, outsideHum, prose As Single
            Public windSpeed, hiWindSpeed, windDirection, hiRainRate As Single
            Public sealevelpressure, pressure, insideTemp, insideHum As Single
            Public rain_total, rain, rain_daily, windchill, outheatindex, UV, solarRad, ET As Single
            Public virtualtemperature, heatingDegreeDays, coolingDegreeDays As Single
        End Structure

        Public Structure _RECTS
            Public Recdatetz, Tstamp As Long
        End Structure
#End Region

#Region "Connexion"
        Private Function ChaineConnexion() As String
            If I_type_acces Then Return "DSN=" & I_DSN
            Return "Driver={" & I_drv & "};Server=" & I_host & ";Port=" & I_port & ";Database=" & I_db &
                ";Uid=" & I_user & ";Pwd=" & I_pw & ";"
        End Function

        ''' <summary>
        ''' Opens db. On failure the driver's message goes to the log and, when no load is running,
        ''' to a message box.
        ''' </summary>
        Public Function Connexion_DB() As Boolean
            Try
                If db.State <> ConnectionState.Open Then
                    db.ConnectionString = ChaineConnexion()
                    db.Open()
                End If
                Return True
            Catch ex As Exception
                Global.Cumulus2SQL.My.MyProject.Forms.Formexe.Log(ex.Message)
                If Not running Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Connexion à la base de données")
                Return False
            End Try
        End Function

        Public Sub DéConnexion_DB()
            db.Close()
        End Sub

        ''' <summary>
        ''' True when a connection can be opened again. It runs on a timer's thread, so it uses a
        ''' connection of its own and shows nothing.
        ''' </summary>
        Public Function TraitConnect() As Boolean
            Try
                Using essai As New Odbc.OdbcConnection(ChaineConnexion())
                    essai.Open()
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Runs a query with its values as parameters; the connection is opened for it when it is
        ''' closed. Nothing when the database can't be reached or the query fails.
        ''' </summary>
        Private Function Requete(Of T)(sql As String, lire As Func(Of Odbc.OdbcCommand, T), ParamArray valeurs() As Object) As T
            Dim ouverte As Boolean = db.State = ConnectionState.Open
            If Not ouverte AndAlso Not Connexion_DB() Then Return Nothing
            Try
                Using cmd As New Odbc.OdbcCommand(sql, db)
                    For Each v In valeurs
                        cmd.Parameters.AddWithValue("", v)
                    Next
                    Return lire(cmd)
                End Using
            Catch ex As Exception
                Global.Cumulus2SQL.My.MyProject.Forms.Formexe.Log(ex.Message)
                Return Nothing
            Finally
                If Not ouverte Then DéConnexion_DB()
            End Try
        End Function

        Private Function Valeur(sql As String, ParamArray valeurs() As Object) As Object
            Return Requete(sql, Function(cmd) cmd.ExecuteScalar(), valeurs)
        End Function
#End Region

#Region "Lecture"
        ''' <summary>
        ''' The newest stored packedTime into TstampInit, 0 for an empty table. When the database
        ''' can't be reached, retry is set and an exception thrown.
        ''' </summary>
        Public Sub TestTS1()
            Dim ts As Object = Valeur("SELECT COALESCE(MAX(packedTime), 0) FROM " & I_table)
            retry = ts Is Nothing
            If retry Then Throw New InvalidOperationException("Base de données inaccessible")
            TstampInit = ts
        End Sub

        ''' <summary>The newest stored row, zeros when there is none.</summary>
        Private Function Dernier() As _DATARECORD
            Dim rec As ValueType = New _DATARECORD
            Requete("SELECT * FROM " & I_table & " ORDER BY packedTime DESC LIMIT 1",
                    Function(cmd)
                        Using lecteur = cmd.ExecuteReader()
                            If Not lecteur.Read() Then Return False
                            For Each champ In GetType(_DATARECORD).GetFields()
                                champ.SetValue(rec, Convert.ChangeType(lecteur(champ.Name), champ.FieldType))
                            Next
                        End Using
                        Return True
                    End Function)
            Return rec
        End Function

        Public Sub Last_DB_DATA()
            Old_datarecord = Dernier()
        End Sub

        Public Function GetRecTs() As _RECTS
            Dim rec As _DATARECORD = Dernier()
            Return New _RECTS With {.Recdatetz = rec.recdateTZ, .Tstamp = rec.packedTime}
        End Function

        Public Function GetPluietot() As Single
            Return VN(Valeur("SELECT SUM(rain) FROM " & I_table))
        End Function

        Public Function GetPluieAn() As Single
            Return VN(Valeur("SELECT SUM(rain) FROM " & I_table & " WHERE recdateTZ >= ?", CLng(Now.Year & "01010000")))
        End Function
#End Region

#Region "Chargement"
        ''' <summary>
        ''' The values derived from the record: rain since local midnight, degree-days of the
        ''' interval and the station pressure at Altitude.
        ''' </summary>
        Public Sub Calcul_standards()
            With DataRecord
                If .recdateTZ \ 10000 = Old_datarecord.recdateTZ \ 10000 Then
                    .rain_daily = Old_datarecord.rain_daily + .rain
                Else
                    .rain_daily = .rain
                End If
                .heatingDegreeDays = Math.Max(TriggerHeat - .outsideTemp, 0) * .archiveInterval / 1440
                .coolingDegreeDays = Math.Max(.outsideTemp - TriggerCool, 0) * .archiveInterval / 1440
                .pressure = .sealevelpressure * (1 - 0.0065 * VN(Altitude) / 288.15) ^ 5.255
                Pluie_Tot += .rain
                Pluie_annuelle += .rain
            End With
        End Sub

        ''' <summary>Inserts DataRecord as a row of I_table; False when that fails.</summary>
        Public Function scharge_DB() As Boolean
            Dim champs = GetType(_DATARECORD).GetFields()
            Dim sql As String = "INSERT INTO " & I_table & " (" & String.Join(", ", champs.Select(Function(c) c.Name)) &
                ") VALUES (" & String.Join(", ", champs.Select(Function(c) "?")) & ")"
            Dim ok As Boolean = Requete(sql, Function(cmd) cmd.ExecuteNonQuery() = 1,
                                        champs.Select(Function(c) c.GetValue(DataRecord)).ToArray())
            If Not ok Then DéConnexion_DB()
            Return ok
        End Function

        ''' <summary>
        ''' The highest and lowest outside temperature of the hour ending at the row just stored.
        ''' </summary>
        Public Sub Traite_MinMax()
            Dim ts As Long = DataRecord.packedTime
            Dim heure As String = " FROM " & I_table & " WHERE packedTime > ? AND packedTime <= ?"
            Requete("SELECT MAX(outsideTemp), MIN(outsideTemp)" & heure,
                    Function(cmd)
                        Using lecteur = cmd.ExecuteReader()
                            If Not lecteur.Read() OrElse IsDBNull(lecteur(0)) Then Return False
                            DataRecord.hiOutsideTemp = lecteur(0)
                            DataRecord.lowOutsideTemp = lecteur(1)
                        End Using
                        Return True
                    End Function, ts - 3600, ts)
            Requete("UPDATE " & I_table & " SET hiOutsideTemp = ?, lowOutsideTemp = ? WHERE packedTime = ?",
                    Function(cmd) cmd.ExecuteNonQuery(), DataRecord.hiOutsideTemp, DataRecord.lowOutsideTemp, ts)
        End Sub

        Public Sub FinCharge()
            Old_datarecord = DataRecord
            DéConnexion_DB()
        End Sub
#End Region

        ''' <summary>Seconds since 1970-01-01 of the date-time yyyyMMddHHmm as written.</summary>
        Public Function Dat2Ts(recdate As String) As Long
            Dim d As Date = Date.ParseExact(recdate, "yyyyMMddHHmm", Globalization.CultureInfo.InvariantCulture)
            Return (d - New Date(1970, 1, 1)).TotalSeconds
        End Function

        Public Sub ChargeTSSaving()
            TSSaving = TimeZone.CurrentTimeZone.GetDaylightChanges(Now.Year)
        End Sub

        Public Function F2C(fahrenheit As Single) As Single
            Return (fahrenheit - 32) * 5 / 9
        End Function

        ''' <summary>x as a number, 0 when it is not one.</summary>
        Public Function VN(x As Object) As Single
            If IsNumeric(x) Then Return CSng(x)
            Return 0
        End Function
    End Module
End Namespace
