''' <summary>
''' The program-wide settings and file names, shared by the forms and CumulusDll.
''' </summary>
Module Globales
    Public Const I_VERSION As String = "1.0"
    ''' <summary>Settings of the program, of the database, the log, and the copy of the Cumulus log that is read.</summary>
    Public METEO_INI As String = IO.Path.Combine(Application.StartupPath, "Cumulus2SQL.ini")
    Public METEO_DB As String = IO.Path.Combine(Application.StartupPath, "Cumulus2SQL_DB.ini")
    Public METEO_LOG As String = IO.Path.Combine(Application.StartupPath, "Cumulus2SQL.log")
    Public METEO_COPY As String = IO.Path.Combine(Application.StartupPath, "Cumulus2SQL_copie.txt")
    Public I_fichier, I_fich As String
    ''' <summary>CheckState of Chargement > Automatique.</summary>
    Public I_auto As Integer
    Public I_Out, I_tri As Boolean
    Public I_CoeffPluie As Single = 1
    Public I_CoeffVit As Single = 1
    ''' <summary>Offset of the vane, in steps of 22.5°.</summary>
    Public I_CoeffGir As Integer

    Public Const NIM_DELETE As Integer = 2
    ''' <summary>The program's tray icon.</summary>
    Public IconeT As NotifyIcon

    ''' <summary>
    ''' Stands in for shell32's Shell_NotifyIcon without a Windows DLL: NIM_DELETE removes the
    ''' tray icon.
    ''' </summary>
    Public Function Shell_NotifyIcon(dwMessage As Integer, lpData As NotifyIcon) As Boolean
        If dwMessage = NIM_DELETE AndAlso lpData IsNot Nothing Then lpData.Visible = False
        Return True
    End Function
End Module
