''' <summary>
''' Dialog that edits the database connection settings held in DB.db and the three coefficients
''' I_CoeffPluie, I_CoeffVit and I_CoeffGir. It offers two modes: an ODBC data source chosen by DSN
''' (RadioButton2), or a direct server connection given by host, port, driver, user and password. On
''' load it lists data sources through the ODBC API and installed drivers from the registry, then
''' fills the controls from the stored values. OK validates the input, copies it into DB.db and
''' opens and closes a test connection; only then does it write METEO_DB line by line, which Lit_DB
''' reads back in the same order. Changes to the coefficient controls update the shared globals at
''' once, before OK.
''' </summary>
Public Class ParamDB

    ''' <summary>
    ''' Kept in step with ListDSN: the DSN at list index i has its description at i + 1, because
    ''' DSN() starts filling at 1, so slot 0 stays unused.
    ''' </summary>
    Public ListDrvDSN(20) As String 'liste des drivers associés à odbc
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As IntPtr, ByVal fDirection As Int16, ByVal szDSN As String, ByVal cbDSNMax As Int16, ByRef pcbDSN As Int16, ByVal szDescription As String, ByVal cbDescriptionMax As Int16, ByRef pcbDescription As Int16) As Int16
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) As Short
    ''' <summary>
    ''' DSN() keeps asking SQLDataSources for entries only while the call returns this success code.
    ''' </summary>
    Const SQL_SUCCESS = 0
    Const SQL_FETCH_NEXT = 1

    ''' <summary>
    ''' At the first missing field it shows a message and returns False, since Exit Function leaves
    ''' the default result. In ODBC mode only a DSN selection is required; otherwise host, port,
    ''' table, user, driver and database are checked in that order. On success every field is copied
    ''' into DB.db whatever the mode, so Test_Connection sees the current form.
    ''' </summary>
    Private Function valide_entree() As Boolean
        Dim repons As MsgBoxResult

        If RadioButton2.Checked Then

            Try
                ' SelectedItem.ToString throws when nothing is selected, and the Catch turns that
                ' into the error message.
                Dim sel = ListDSN.SelectedItem.ToString
            Catch ex As Exception
                repons = MsgBox("Aucun DSN sélectionné", MsgBoxStyle.Critical, "Erreur")
                Exit Function
            End Try

        Else

            If host.Text = "" Then
                repons = MsgBox("Aucun host sélectionné", MsgBoxStyle.Critical, "Erreur")
                Exit Function
            End If

            If Port.Text = "" Then
                repons = MsgBox("Aucun port sélectionné", MsgBoxStyle.Critical, "Erreur")
                Exit Function
            End If

            If table.Text = "" Then
                repons = MsgBox("Aucune table sélectionnée", MsgBoxStyle.Critical, "Erreur")
                Exit Function
            End If

            If user.Text = "" Then
                repons = MsgBox("Aucun utilisateur sélectionné", MsgBoxStyle.Critical, "Erreur")
                Exit Function
            End If

            Try
                Dim sel = driver.SelectedItem.ToString
            Catch ex As Exception
                repons = MsgBox("Aucun pilote sélectionné", MsgBoxStyle.Critical, "Erreur")
                Exit Function
            End Try

            If database.Text = "" Then
                repons = MsgBox("Aucune base de données sélectionnée", MsgBoxStyle.Critical, "Erreur")
                Exit Function
            End If

        End If

        'valide
        DB.db.I_host = host.Text
        DB.db.I_port = Port.Text
        DB.db.I_user = user.Text
        Try
            DB.db.I_drv = driver.SelectedItem.ToString
        Catch ex As Exception

        End Try
        DB.db.I_pw = pw.Text
        DB.db.I_db = database.Text
        DB.db.I_table = table.Text
        ' True means ODBC by DSN; Ecrit_DB saves this flag, and Lit_DB passes it to masque to
        ' restore the mode.
        DB.db.I_type_acces = RadioButton2.Checked

        'pour driver ODBC
        If DB.db.I_type_acces Then
            Try
                DB.db.I_DSN = ListDSN.SelectedItem.ToString
            Catch ex As Exception

            End Try

        End If

        Try
            DB.db.I_DSN = ListDSN.SelectedItem.ToString
            I_CoeffPluie = CoeffPluvio.Text
            I_CoeffGir = CoeffGir.Value
            I_CoeffVit = CoeffAnémo.Text
        Catch ex As Exception

        End Try
        Return True
    End Function

    ''' <summary>
    ''' Validation runs here and again inside Test_Connection. The file is written only after a
    ''' successful test connection, so a failing setup is not saved and the dialog stays open for
    ''' correction.
    ''' </summary>
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click

        If Not valide_entree() Then Exit Sub 'valide la  base de données

        If Not Test_Connection() Then Exit Sub 'valide la connexion

        Ecrit_DB()

        Me.Close()
    End Sub

    ''' <summary>
    ''' The line order must match Lit_DB: version, host, port, driver, user, password, database,
    ''' table, access type, DSN, then the three coefficients.
    ''' </summary>
    Private Sub Ecrit_DB()
        ' File number 1 is also used by Lit_DB, and OpenMode.Output replaces the previous
        ' contents. FileClose sits outside the Try so the handle is released even when a write
        ' fails.
        Try
            FileOpen(1, METEO_DB, OpenMode.Output)
            PrintLine(1, I_VERSION)
            PrintLine(1, DB.db.I_host)
            PrintLine(1, DB.db.I_port)
            PrintLine(1, DB.db.I_drv)
            PrintLine(1, DB.db.I_user)
            PrintLine(1, DB.db.I_pw)
            PrintLine(1, DB.db.I_db)
            PrintLine(1, DB.db.I_table)
            PrintLine(1, DB.db.I_type_acces)
            PrintLine(1, DB.db.I_DSN)
            PrintLine(1, I_CoeffPluie)
            PrintLine(1, I_CoeffVit)
            PrintLine(1, I_CoeffGir)
        Catch ex As Exception
            MsgBox("Enregistrement DB" & vbCr & ex.Message, MsgBoxStyle.Critical, "Erreur")
        End Try
        FileClose(1)

    End Sub
    ''' <summary>
    ''' Restores the settings from METEO_DB into DB.db and the coefficients, then into the controls.
    ''' If the file cannot be opened, the current values are left untouched. If the file is cut
    ''' short, the fields read so far keep their new values and the rest keep their old ones.
    ''' </summary>
    Public Sub Lit_DB()
        'lecture fichier
        Dim tmp As String
        Try
            FileOpen(1, METEO_DB, OpenMode.Input)
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            ' The first line holds the version written by Ecrit_DB; it is read only to move past
            ' it.
            tmp = LineInput(1)
            DB.db.I_host = LineInput(1)
            DB.db.I_port = LineInput(1)
            DB.db.I_drv = LineInput(1)
            DB.db.I_user = LineInput(1)
            DB.db.I_pw = LineInput(1)
            DB.db.I_db = LineInput(1)
            DB.db.I_table = LineInput(1)
            DB.db.I_type_acces = LineInput(1)
            DB.db.I_DSN = LineInput(1)
            I_CoeffPluie = LineInput(1)
            I_CoeffVit = LineInput(1)
            I_CoeffGir = LineInput(1)
        Catch ex As Exception

        End Try
        FileClose(1)

        host.Text = DB.db.I_host
        Port.Text = DB.db.I_port
        driver.SelectedItem = DB.db.I_drv
        user.Text = DB.db.I_user
        pw.Text = DB.db.I_pw
        database.Text = DB.db.I_db
        table.Text = DB.db.I_table
        ListDSN.SelectedItem = DB.db.I_DSN
        ListDSN.Text = DB.db.I_DSN

        RadioButton2.Checked = DB.db.I_type_acces
        ' Enables the DSN or the server controls to match the restored mode.
        masque(DB.db.I_type_acces)

    End Sub

    ''' <summary>
    ''' The DSN list is filled only the first time ODBC mode is picked while the list is still
    ''' empty, so toggling back and forth adds no duplicates.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        DB.db.I_type_acces = RadioButton2.Checked
        If RadioButton2.Checked And ListDSN.Items.Count = 0 Then DSN()
        masque(RadioButton2.Checked)

    End Sub
    ''' <summary>
    ''' True (ODBC) enables NomSource and disables Srv, and False does the reverse, so only one
    ''' group of settings can be edited at a time.
    ''' </summary>
    Private Sub masque(haut As Boolean)
        NomSource.Enabled = haut
        Srv.Enabled = Not haut
    End Sub
    Private Sub driver_SelectedIndexChanged(sender As Object, e As EventArgs)
        DB.db.I_drv = driver.SelectedItem.ToString
    End Sub

    Private Sub ListDSN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListDSN.SelectedIndexChanged

        DB.db.I_DSN = ListDSN.SelectedItem.ToString
        ' The description SQLDataSources returned for this DSN becomes the driver name.
        ' SelectedIndex is zero-based while descriptions start at 1, hence the + 1: the first DSN,
        ' at index 0, reads ListDrvDSN(1).
        DB.db.I_drv = ListDrvDSN(ListDSN.SelectedIndex + 1)
    End Sub

    Private Sub Annule_Click(sender As Object, e As EventArgs) Handles Annule.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when DB.db.Connexion_DB succeeds and the connection is then Open. The
    ''' connection is closed again right away, so callers get a check rather than an open link.
    ''' </summary>
    Public Function Test_Connection() As Boolean
        Test_Connection = False
        If Not valide_entree() Then Exit Function 'valide la  base de données
        If Not DB.db.Connexion_DB() Then Exit Function
        If DB.db.db.State = ConnectionState.Open Then
            Test_Connection = True
            DB.db.DéConnexion_DB()
        End If
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Test_Connection() Then
            Dim repons = MsgBox("Connection ok", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "OK")
        End If
    End Sub

    ''' <summary>
    ''' The DSN list is built before the stored DSN is selected, and the driver list before the
    ''' stored driver is chosen, so the saved entries can be matched. Errors while listing DSNs are
    ''' ignored so the dialog still opens.
    ''' </summary>
    Private Sub ParamDB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If DB.db.I_type_acces Then
                DSN()
                ListDSN.SelectedItem = DB.db.I_DSN
            End If
        Catch ex As Exception
        End Try
        drivers()
        formexe.Lit_DB()


        host.Text = DB.db.I_host
        Port.Text = DB.db.I_port
        database.Text = DB.db.I_db
        user.Text = DB.db.I_user
        pw.Text = DB.db.I_pw
        table.Text = DB.db.I_table
        driver.SelectedItem = DB.db.I_drv
        RadioButton2.Checked = DB.db.I_type_acces
        CoeffPluvio.Text = I_CoeffPluie.ToString
        CoeffGir.Value = I_CoeffGir
        CoeffAnémo.Text = I_CoeffVit.ToString


    End Sub

    Private Sub Quitte_Click(sender As Object, e As EventArgs) Handles Quitte.Click
        Try
            ' Removes the tray icon and closes the database before End stops the whole
            ' application; errors here are ignored, so quitting goes ahead anyway.
            Shell_NotifyIcon(NIM_DELETE, IconeT)
            DB.db.DéConnexion_DB()
        Catch ex As Exception

        End Try
        End
    End Sub

    ''' <summary>
    ''' Enumerates data sources with SQLDataSources, adding each name to ListDSN and its description
    ''' to ListDrvDSN from index 1.
    ''' </summary>
    Public Sub DSN()
        Dim tmp As Integer
        Dim hEnv As IntPtr
        Dim sRet As Int16
        Dim sDSN As String
        Dim sDesc As String
        Dim iDSNLen As Int16
        Dim iDescLen As Int16

        tmp = 0
        'stock dans la liste boxe tous les DSN user et machine
        If SQLAllocEnv(hEnv) <> -1 Then
            Try
                ' sRet starts at 0, which equals SQL_SUCCESS, so the loop runs at least once; any
                ' other return code, including the one for no more sources, ends it.
                Do While sRet = SQL_SUCCESS
                    ' Fresh 1024-character buffers are made on each pass to match the sizes passed
                    ' in; the returned lengths then cut them down to the real text.
                    sDSN = Space(1024)
                    sDesc = Space(1024)
                    sRet = SQLDataSources(hEnv, SQL_FETCH_NEXT, sDSN, 1024, iDSNLen, sDesc, 1024, iDescLen)
                    sDesc = sDesc.Substring(0, iDescLen)
                    If sRet = SQL_SUCCESS AndAlso sDSN <> Space(iDSNLen) Then
                        tmp = tmp + 1
                        sDSN = sDSN.Substring(0, iDSNLen)
                        ListDSN.Items.Add(sDSN)
                        ListDrvDSN(tmp) = sDesc
                    End If

                Loop
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Adds to the driver list every value name under the ODBC Drivers registry key, each name
    ''' being an installed driver.
    ''' </summary>
    Public Sub drivers()
        Dim key As String
        Dim names As System.Collections.IList
        Dim value As String
        key = ""
        names = Nothing
        'drivers sous windows 32
        key = "SOFTWARE\ODBC\ODBCINST.INI\ODBC Drivers"
        names = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(key).GetValueNames
        For Each value In names
            driver.Items.Add(value)
        Next

        Try
            ' In a 64-bit process the Wow6432Node key is read as well, so the drivers listed there
            ' are offered too; a missing key is ignored.
            If Environment.Is64BitProcess Then

                ' registre pour windows 64
                names = Nothing
                key = "SOFTWARE\Wow6432Node\ODBC\ODBCINST.INI\ODBC Drivers"
                names = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(key).GetValueNames
                For Each value In names
                    driver.Items.Add(value)
                Next
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Only numeric text updates the coefficient, so typing text such as abc keeps the previous
    ''' value instead of storing it.
    ''' </summary>
    Private Sub CoeffPluvio_TextChanged(sender As Object, e As EventArgs) Handles CoeffPluvio.TextChanged
        If IsNumeric(CoeffPluvio.Text) Then I_CoeffPluie = CoeffPluvio.Text
    End Sub

    Private Sub CoeffAnémo_TextChanged(sender As Object, e As EventArgs) Handles CoeffAnémo.TextChanged
        If IsNumeric(CoeffAnémo.Text) Then I_CoeffVit = CoeffAnémo.Text
    End Sub

    ''' <summary>
    ''' CoeffGir provides a numeric Value, so it is copied without the numeric check the text boxes
    ''' need.
    ''' </summary>
    Private Sub CoeffGir_ValueChanged(sender As Object, e As EventArgs) Handles CoeffGir.ValueChanged
        I_CoeffGir = CoeffGir.Value
    End Sub
End Class
