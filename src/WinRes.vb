' Wraps the winmm PlaySound function with its flag constants; Form1 plays WAV files by path with
' SND_FILENAME Or SND_ASYNC, so sounds play without blocking the game.
Imports System.Runtime.InteropServices

Public Class WinRes
    Public Const SND_FILENAME As Int64 = &H20000&
    Public Const SND_MEMORY As Int64 = &H4&
    Public Const SND_PURGE As Int64 = &H40&
    Public Const SND_NODEFAULT As Int64 = &H2&
    Public Const SND_ALIAS As Int64 = &H10000&
    Public Const SND_ASYNC As Int64 = &H1&
    Public Const SND_RESOURCE As Int64 = &H40004&

    ''' <summary>
    ''' Overload for sound data held in a byte array.
    ''' </summary>
    Public Declare Auto Function PlaySound Lib "winmm.dll" _
    (ByVal resource() As Byte, ByVal hModule As IntPtr, _
      ByVal dwFlags As Integer) As Integer

    Public Declare Auto Function PlaySound Lib "winmm.dll" _
    (ByVal soundName As String, ByVal hModule As IntPtr, _
     ByVal dwFlags As Integer) As Integer

End Class
