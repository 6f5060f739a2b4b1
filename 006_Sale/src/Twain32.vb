' Declares TWAIN interop constants and an event structure whose layout follows the TWAIN
' standard's native definitions.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices

#Region "Twain"

Friend Enum TwOn As Short
    Array = 3
    [Enum] = 4
    One = 5
    Range = 6
    DontCare = -1
End Enum

Public Enum TwainCommand As Integer
    [Not] = -1
    Null = 0
    TransferReady = 1
    CloseRequest = 2
    CloseOk = 3
    DeviceEvent = 4
End Enum


''' <summary>
''' Pack 2 follows the two-byte packing TWAIN uses, so Message sits right after the pointer with no
''' padding.
''' </summary>
<Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, CharSet:=Runtime.InteropServices.CharSet.Ansi, Pack:=2)> _
Friend Structure TwEvent
    Dim EventPtr As IntPtr
    Dim Message As Short
End Structure

Friend Enum TwCap As Short
    XferCount = &H1S
    ICompression = &H100S
    IPixelType = &H101S
    IUnits = &H102S
    IXferMech = &H103S
End Enum

''' <summary>
''' Flags lets data groups be combined, for example Control Or Image gives 3.
''' </summary>
<Flags()> _
Friend Enum TwDG As Short
    Control = &H1S
    Image = &H2S
    Audio = &H4S
End Enum
#End Region
