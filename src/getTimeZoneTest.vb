' Reproduces the Win32 time-zone query in managed code. The structures copy the native layout, and
' the function fills the bias and zone names from TimeZoneInfo.Local, then reports which period
' applies. Transition dates, StandardBias and DaylightBias are never set.
Imports System.Runtime.InteropServices
Module getTimeZoneTest
    Structure SYSTEMTIME
        Public wYear As UShort
        Public wMonth As UShort
        Public wDayOfWeek As UShort
        Public wDay As UShort
        Public wHour As UShort
        Public wMinute As UShort
        Public wSecond As UShort
        Public wMilliseconds As UShort
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Structure TIME_ZONE_INFORMATION
        <MarshalAs(UnmanagedType.I4)> Public Bias As Integer
        ''' <summary>
        ''' With the Unicode charset, each name is marshalled as a fixed inline buffer of 32 UTF-16
        ''' characters, so longer names are cut.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public StandardName As String
        Public StandardDate As SYSTEMTIME
        <MarshalAs(UnmanagedType.I4)> Public StandardBias As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public DaylightName As String
        Public DaylightDate As SYSTEMTIME
        <MarshalAs(UnmanagedType.I4)> Public DaylightBias As Integer
    End Structure

    ''' <summary>
    ''' Returns 0xFFFFFFFF on failure, otherwise which time period is in effect. Fills the local
    ''' zone's bias and names as kernel32's function does, without a Windows DLL.
    ''' </summary>
    Public Function GetTimeZoneInformation(
        ByRef lpTimeZoneInformation As TIME_ZONE_INFORMATION) As UInt32
        Dim zone As TimeZoneInfo = TimeZoneInfo.Local
        ' Bias counts minutes added to local time to reach UTC, so the offset is negated; for
        ' example, UTC+01:00 gives -60.
        lpTimeZoneInformation.Bias = -zone.BaseUtcOffset.TotalMinutes
        lpTimeZoneInformation.StandardName = zone.StandardName
        lpTimeZoneInformation.DaylightName = zone.DaylightName
        ' Returns 0 for a zone without daylight saving, otherwise 1 for standard time or 2 for
        ' daylight time at the current local time.
        If Not zone.SupportsDaylightSavingTime Then Return 0
        Return If(zone.IsDaylightSavingTime(Now), 2UI, 1UI)
    End Function

End Module
