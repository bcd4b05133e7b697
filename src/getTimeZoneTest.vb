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

    ''' <summary>
    ''' Field order, Unicode and the 32-character names must match the Win32 layout, or the
    ''' structure fills with shifted data.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Structure TIME_ZONE_INFORMATION
        <MarshalAs(UnmanagedType.I4)> Public Bias As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public StandardName As String
        Public StandardDate As SYSTEMTIME
        <MarshalAs(UnmanagedType.I4)> Public StandardBias As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public DaylightName As String
        Public DaylightDate As SYSTEMTIME
        <MarshalAs(UnmanagedType.I4)> Public DaylightBias As Integer
    End Structure

    ''' <summary>
    ''' Returns 0xFFFFFFFF on failure, otherwise which time period is in effect.
    ''' </summary>
    Public Declare Auto Function GetTimeZoneInformation Lib "kernel32.dll" (
        ByRef lpTimeZoneInformation As TIME_ZONE_INFORMATION) As UInt32

End Module
