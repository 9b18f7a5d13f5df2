' Exposes the exported functions of the native TS_LF_SDK.DLL as ordinary functions of one public
' module, with no logic of its own: each declaration hands back the native Int32 untouched and
' leaves its meaning to the caller. Text and binary data cross only as Byte parameters passed
' ByRef, so native code receives the address of the argument and learns the buffer size only from
' the integer passed beside it. The library and each entry point are resolved on first call, so a
' missing DLL or export fails then, as DllNotFoundException or EntryPointNotFoundException, rather
' than at startup. Most functions take an Index first; the version, device-list, LAN configuration
' and Open calls take none.
Imports System.Runtime.InteropServices

'LF Port def
Public Module TsLfSdk
    ''' <summary>
    ''' Every declaration in the module repeats these attribute settings. No parameter anywhere is a
    ''' String, so CharSet.Ansi changes no marshaling; turning text into bytes is the caller's job.
    ''' ExactSpelling:=True stops the runtime from also probing A- or W-suffixed names, so
    ''' EntryPoint must match the export exactly. SetLastError:=True makes the runtime save the
    ''' Win32 last-error value after each call, readable through Marshal.GetLastWin32Error; that is
    ''' a separate channel from TSLF_GetLastError. This is the only function that takes no
    ''' arguments.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_LibVersion", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Public Function TSLF_LibVersion() As Int32
    End Function

    ''' <summary>
    ''' Pass the first element of a Byte array, for example buf(0), with count no larger than
    ''' buf.Length. A ByRef Byte carries only an address, so count is the only size the native side
    ''' sees. Passing a lone Byte variable with a count above 1 gives native code a single byte of
    ''' room. The other device-name lists below follow the same buffer-plus-count rule.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetUSBDeviceNames", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetUSBDeviceNames(<Out()> ByRef strList As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same shape as TSLF_GetUSBDeviceNames but bound to its own export, so the buffer and count
    ''' rules there apply unchanged; only the function name differs at the call site.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetUSBDeviceNamesEx", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetUSBDeviceNamesEx(<Out()> ByRef strList As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' Takes no Index, so it can be called before any device value is in hand. The buffer rules of
    ''' TSLF_GetUSBDeviceNames apply.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetCOMDeviceNames", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetCOMDeviceNames(<Out()> ByRef strList As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same buffer-plus-count contract as the other list functions, and likewise needs no Index.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetLanDeviceNames", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetLanDeviceNames(<Out()> ByRef strList As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' Separate export with the same signature as TSLF_GetLanDeviceNames; switching between them
    ''' changes only the function called.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetLanDeviceNamesEx", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetLanDeviceNamesEx(<Out()> ByRef strList As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' strName and strIP are both addresses with no length beside them, so native code works out
    ''' their extent by its own rule, and the caller's bytes must follow it. bDhcp goes by value as
    ''' one byte.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ChangeLanIPAddress", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_ChangeLanIPAddress(<[In]()> ByRef strName As Byte, <[In]()> ByRef strIP As Byte, ByVal bDhcp As Byte) As Int32
    End Function

    ''' <summary>
    ''' The outcome is available only as the returned Int32; there is no out parameter.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_IsLanDeviceAvailable", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_IsLanDeviceAvailable(<[In]()> ByRef strName As Byte) As Int32
    End Function

    ''' <summary>
    ''' Among the LAN configuration calls, this is the only one that names a device.
    ''' TSLF_LanConfigGet, TSLF_LanConfigSet and TSLF_LanConfigClose take no name or Index, so
    ''' whatever they act on is kept inside the native library between these calls.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_LanConfigOpen", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_LanConfigOpen(<[In]()> ByRef strName As Byte) As Int32
    End Function

    ''' <summary>
    ''' GrpNr and entryNr go by value and are not range-checked here. value is filled through the
    ''' address of its first byte, bounded only by count.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_LanConfigGet", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_LanConfigGet(ByVal GrpNr As Int32, ByVal entryNr As Int32, <Out()> ByRef value As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' Mirrors TSLF_LanConfigGet, but value is marked In, so bytes flow only toward native code.
    ''' count says how many bytes it reads from that address.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_LanConfigSet", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_LanConfigSet(ByVal GrpNr As Int32, ByVal entryNr As Int32, <[In]()> ByRef value As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' bSave and bUpdate are Int32 flags, not Booleans. Converting a VB Boolean gives -1 for True,
    ''' for example CInt(True) = -1, so callers pass 1 or 0 explicitly if the native side expects
    ''' those values.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_LanConfigClose", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_LanConfigClose(ByVal bSave As Int32, ByVal bUpdate As Int32) As Int32
    End Function

    ''' <summary>
    ''' Two independent buffers travel together. CommandData is read for CommandLength bytes, and
    ''' AnswerData is written for up to AnswerLength bytes. Each length must describe its own array,
    ''' because native code cannot tell them apart.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_HIDConfigRead", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_HIDConfigRead(ByVal Index As Int32, <[In]()> ByRef CommandData As Byte, ByVal CommandLength As Int32, <Out()> ByRef AnswerData As Byte, ByVal AnswerLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Write-only counterpart of TSLF_HIDConfigRead: a single In buffer and its Length.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_HIDConfigWrite", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_HIDConfigWrite(ByVal Index As Int32, <[In]()> ByRef data As Byte, ByVal Length As Int32) As Int32
    End Function


    ''' <summary>
    ''' The device name goes as bytes by address, while baud, Handshake and timeout go by value. No
    ''' Index is passed in, and the returned Int32 is the only value this call gives back.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Open", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_Open(<[In]()> ByRef DeviceName As Byte, ByVal baud As Int32, ByVal Handshake As Int32, ByVal timeout As Int32) As Int32
    End Function

    ''' <summary>
    ''' Takes only the Index by value.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Close", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_Close(ByVal Index As Int32) As Int32
    End Function


    ''' <summary>
    ''' bActive is an Int32 flag; the Boolean conversion noted at TSLF_LanConfigClose applies here
    ''' too.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_KeepAppActive", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_KeepAppActive(ByVal Index As Int32, ByVal bActive As Int32) As Int32
    End Function

    ''' <summary>
    ''' The spelling of this name must stay as written, because ExactSpelling and EntryPoint bind to
    ''' the export text exactly.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetReaderAdresse", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetReaderAdresse(ByVal index As Int32, ByVal addr As Int32) As Int32
    End Function

    ''' <summary>
    ''' Two output buffers, each with its own length. SerNrLength and VersionLength must each match
    ''' the array passed for that buffer, or native code may write past the shorter one.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetDeviceVersion", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetDeviceVersion(ByVal Index As Int32, <Out()> ByRef SerNr As Byte, ByVal SerNrLength As Int32, <Out()> ByRef Version As Byte, ByVal VersionLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' The result comes back only as the returned Int32.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_IsUSB", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_IsUSB(ByVal Index As Int32) As Int32
    End Function

    ''' <summary>
    ''' bOn receives bytes through its address, bounded by count. In TSLF_SetFilter, by contrast,
    ''' bON goes by value.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetFilter", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetFilter(ByVal Index As Int32, ByVal Adr As Int32, <Out()> ByRef bOn As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' bON is a single Byte passed by value, and count travels as a separate integer.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetFilter", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetFilter(ByVal Index As Int32, ByVal Adr As Int32, ByVal bON As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' Adr and iBaud are plain Int32 values. Because all three parameters are Int32, swapping two
    ''' arguments still compiles.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetBaudrate", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetBaudrate(ByVal Index As Int32, ByVal Adr As Int32, ByVal iBaud As Int32) As Int32
    End Function

    ''' <summary>
    ''' Takes only Index and Adr by value.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetReaderMode", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetReaderMode(ByVal Index As Int32, ByVal Adr As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same two-integer shape as TSLF_SetReaderMode, bound to a different export.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetRF", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetRF(ByVal Index As Int32, ByVal Adr As Int32) As Int32
    End Function

    ''' <summary>
    ''' Takes an Index, so what it reports is scoped by that value. It is distinct from the Win32
    ''' error the runtime saves because of SetLastError.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetLastError", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetLastError(ByVal Index As Int32) As Int32
    End Function

    ''' <summary>
    ''' dIO goes by value here; TSLF_ReadIO returns its own dIO by reference.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetIO", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetIO(ByVal Index As Int32, ByVal Adr As Int32, ByVal dIO As Int32) As Int32
    End Function

    ''' <summary>
    ''' dIO is an Int32 passed ByRef, so the caller's variable is overwritten in place, separately
    ''' from the returned status value.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadIO", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_ReadIO(ByVal Index As Int32, <Out()> ByRef dIO As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same signature as TSLF_ReadIO: the result lands in the caller's Int32 variable.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_TestIO", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_TestIO(ByVal Index As Int32, <Out()> ByRef dIO As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output buffer plus count, following the same address-and-size rule as the device lists.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadSerialNumber", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_ReadSerialNumber(ByVal Index As Int32, <Out()> ByRef strSN As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' The configuration bytes are only read by native code, from the given address, for count
    ''' bytes.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetConfig", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetConfig(ByVal Index As Int32, <[In]()> ByRef strConfig As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output counterpart of TSLF_SetConfig; the buffer must hold at least count bytes.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetConfig", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetConfig(ByVal Index As Int32, <Out()> ByRef strConfig As Byte, ByVal count As Int32) As Int32
    End Function

    ''' <summary>
    ''' Takes only the Index.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetDefault", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetDefault(ByVal Index As Int32) As Int32
    End Function

    ''' <summary>
    ''' mode is a plain Int32 by value.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetAnswerMode", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_SetAnswerMode(ByVal Index As Int32, ByVal mode As Int32) As Int32
    End Function

    ''' <summary>
    ''' The mode comes back as the return value itself, so it shares that channel with any error
    ''' result.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetAnswerMode", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Function TSLF_GetAnswerMode(ByVal Index As Int32) As Int32
    End Function

    'open additional functions
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadMagnetCard", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ReadMagnetCard(ByVal Index As Int32, <Out()> ByRef answer As Byte, ByVal length As Int32) As Int32
    End Function

    ''' <summary>
    ''' From the declaration before this one onward, the functions are marked Public explicitly.
    ''' Earlier functions without a modifier are also Public, since procedures in a Module default
    ''' to it. The trailing _ after these attributes is optional in current VB; TSLF_Read_FDXB and
    ''' TSLF_Write_FDXB omit it.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ClearMagnetCard", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ClearMagnetCard(ByVal Index As Int32) As Int32
    End Function

    ''' <summary>
    ''' mode goes by value; nothing here limits its range.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_SetCommunicationMode", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_SetCommunicationMode(ByVal Index As Int32, ByVal mode As Int32) As Int32
    End Function

    ''' <summary>
    ''' Data is written by native code for up to theLength bytes starting at the address of the
    ''' element passed.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_RawRead", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_RawRead(ByVal Index As Int32, <Out()> ByRef Data As Byte, ByVal theLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Data is only read here, for theLength bytes.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_RawWrite", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_RawWrite(ByVal Index As Int32, <[In]()> ByRef Data As Byte, ByVal theLength As Int32) As Int32
    End Function


    ''' <summary>
    ''' cmdMode is a single Byte passed by value, while answer is an output buffer bounded by
    ''' answerLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Transfer", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Transfer(ByVal Index As Int32, ByVal Adr As Int32, ByVal cmdMode As Byte, ByVal cmdLength As Int32, <Out()> ByRef answer As Byte, ByVal answerLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Adr and Mode go by value. bList is an output buffer here, bounded by listLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read(ByVal Index As Int32, ByVal Adr As Int32, ByVal Mode As Int32, <Out()> ByRef bList As Byte, ByVal listLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' In this function bList is an Int32 passed by value, not a buffer as in TSLF_Read; the bytes
    ''' to send travel in Data with Length.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write(ByVal Index As Int32, ByVal Adr As Int32, ByVal Mode As Int32, <[In]()> ByRef Data As Byte, ByVal Length As Int32, ByVal bList As Int32) As Int32
    End Function


    ''' <summary>
    ''' mode by value; the tag type comes back as the returned Int32.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetTagType", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_GetTagType(ByVal Index As Int32, ByVal mode As Int32) As Int32
    End Function

    ''' <summary>
    ''' The argument order here is mode before Adr, the reverse of most functions in this module.
    ''' All are Int32, so swapped arguments compile without warning.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetTagAnswerMode", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_GetTagAnswerMode(ByVal Index As Int32, ByVal mode As Int32, ByVal Adr As Int32) As Int32
    End Function

    ''' <summary>
    ''' Index, Adr, Data, Length, bList is the shared shape of this and the next four write
    ''' functions. Each binds to its own export.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_Unique", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_Unique(ByVal Index As Int32, ByVal Adr As Int32, <[In]()> ByRef Data As Byte, ByVal Length As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same signature as TSLF_Write_Unique.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_UniqueXL", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_UniqueXL(ByVal Index As Int32, ByVal Adr As Int32, <[In]()> ByRef Data As Byte, ByVal Length As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same signature as TSLF_Write_Unique.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_GiS16Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_GiS16Bit(ByVal Index As Int32, ByVal Adr As Int32, <[In]()> ByRef Data As Byte, ByVal Length As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same signature as TSLF_Write_Unique.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_GiS12Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_GiS12Bit(ByVal Index As Int32, ByVal Adr As Int32, <[In]()> ByRef Data As Byte, ByVal Length As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same signature as TSLF_Write_Unique.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_GiS72Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_GiS72Bit(ByVal Index As Int32, ByVal Adr As Int32, <[In]()> ByRef Data As Byte, ByVal Length As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' country and group go as plain Int32 values. All five parameters are Int32, so argument order
    ''' is the only thing separating them.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_FSK26Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_FSK26Bit(ByVal Index As Int32, ByVal Adr As Int32, ByVal country As Int32, ByVal group As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same five-integer shape as TSLF_Write_FSK26Bit.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_FSK34Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_FSK34Bit(ByVal Index As Int32, ByVal Adr As Int32, ByVal country As Int32, ByVal group As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same five-integer shape as TSLF_Write_FSK26Bit.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_FSK35Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_FSK35Bit(ByVal Index As Int32, ByVal Adr As Int32, ByVal country As Int32, ByVal group As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Adds SetGetFlag between group and bList, making six Int32 arguments.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_FSK36Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_FSK36Bit(ByVal Index As Int32, ByVal Adr As Int32, ByVal country As Int32, ByVal group As Int32, ByVal SetGetFlag As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Takes no country. This VB name is overloaded by the next declaration, and which export runs
    ''' depends on the type of the third argument.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_FSK37Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_FSK37Bit(ByVal Index As Int32, ByVal Adr As Int32, ByVal group As Int32, ByVal SetGetFlag As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Shares the VB name TSLF_Write_FSK37Bit but binds to TSLF_Write_FSK37BitHuge. An Integer
    ''' third argument selects the previous declaration, and a Byte selects this one. For example,
    ''' TSLF_Write_FSK37Bit(i, a, buf(0), buf.Length, 0) calls the Huge export.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_FSK37BitHuge", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_FSK37Bit(ByVal Index As Int32, ByVal Adr As Int32, <[In]()> ByRef Data As Byte, ByVal Length As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Adr goes by value; ttfString receives output bounded by Length.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_TTFData", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_TTFData(ByVal Index As Int32, ByVal Adr As Int32, <Out()> ByRef ttfString As Byte, ByVal Length As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output buffer with Length and no Adr. The next four read functions share this shape.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_Unique", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_Unique(ByVal Index As Int32, <Out()> ByRef strSN As Byte, ByVal Length As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same shape as TSLF_Read_Unique.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_UniqueXL", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_UniqueXL(ByVal Index As Int32, <Out()> ByRef strSN As Byte, ByVal Length As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same shape as TSLF_Read_Unique.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_GiS16Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_GiS16Bit(ByVal Index As Int32, <Out()> ByRef strSN As Byte, ByVal Length As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same shape as TSLF_Read_Unique.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_GiS12Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_GiS12Bit(ByVal Index As Int32, <Out()> ByRef strSN As Byte, ByVal Length As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same shape as TSLF_Read_Unique.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_GiS72Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_GiS72Bit(ByVal Index As Int32, <Out()> ByRef strSN As Byte, ByVal Length As Int32) As Int32
    End Function

    ''' <summary>
    ''' country and group are ByRef Int32s that native code overwrites; the returned Int32 is a
    ''' separate value.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_FSK26Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_FSK26Bit(ByVal Index As Int32, <Out()> ByRef country As Int32, <Out()> ByRef group As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same out-parameter shape as TSLF_Read_FSK26Bit.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_FSK34Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_FSK34Bit(ByVal Index As Int32, <Out()> ByRef country As Int32, <Out()> ByRef group As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same out-parameter shape as TSLF_Read_FSK26Bit.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_FSK35Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_FSK35Bit(ByVal Index As Int32, <Out()> ByRef country As Int32, <Out()> ByRef group As Int32) As Int32
    End Function

    ''' <summary>
    ''' Adds a third ByRef Int32, hexnr, filled in the same way.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_FSK36Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_FSK36Bit(ByVal Index As Int32, <Out()> ByRef country As Int32, <Out()> ByRef group As Int32, <Out()> ByRef hexnr As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same two out-parameters as TSLF_Read_FSK26Bit.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_FSK37Bit", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_FSK37Bit(ByVal Index As Int32, <Out()> ByRef country As Int32, <Out()> ByRef group As Int32) As Int32
    End Function

    ''' <summary>
    ''' Uses its own VB name, unlike the write side, which reuses TSLF_Write_FSK37Bit through an
    ''' overload.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_FSK37BitHuge", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_FSK37BitHuge(ByVal Index As Int32, <Out()> ByRef strSN As Byte, ByVal Length As Int32) As Int32
    End Function


    ''' <summary>
    ''' format and offset go by value, and strSN receives output bounded by strLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadFormattedData", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ReadFormattedData(ByVal Index As Int32, ByVal format As Int32, ByVal offset As Int32, <Out()> ByRef strSN As Byte, ByVal strLength As Int32) As Int32
    End Function


    ''' <summary>
    ''' mode by value; the result is only the returned Int32.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ResetTransponder", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ResetTransponder(ByVal Index As Int32, ByVal mode As Int32) As Int32
    End Function

    ''' <summary>
    ''' theUID is written by native code, bounded by theLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_UID_Request", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_UID_Request(ByVal Index As Int32, ByVal mode As Int32, <Out()> ByRef theUID As Byte, ByVal theLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' theUID is read and answerUID is written, each with its own length. Passing the same array
    ''' for both gives native code one address to read from and write to.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Select", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Select(ByVal Index As Int32, ByVal mode As Int32, <[In]()> ByRef theUID As Byte, ByVal theUIDLength As Int32, <Out()> ByRef answerUID As Byte, ByVal answerLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' theUID is only read here, for theLength bytes.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WakeUp", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WakeUp(ByVal Index As Int32, ByVal mode As Int32, <[In]()> ByRef theUID As Byte, ByVal theLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' The password travels as raw bytes with an explicit PwdLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Login", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Login(ByVal Index As Int32, ByVal mode As Int32, <[In]()> ByRef pwd As Byte, ByVal PwdLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Two In buffers, each with its own length; each length must match the array passed beside it.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WritePW", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WritePW(ByVal Index As Int32, ByVal mode As Int32, <[In]()> ByRef oldPW As Byte, ByVal oldPWLength As Int32, <[In]()> ByRef newPW As Byte, ByVal newPwLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' mode by value only.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Disable", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Disable(ByVal Index As Int32, ByVal mode As Int32) As Int32
    End Function

    ''' <summary>
    ''' theInfo receives output bounded by theLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_GetTagInfo", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_GetTagInfo(ByVal Index As Int32, ByVal mode As Int32, <Out()> ByRef theInfo As Byte, ByVal theLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Each Write function from here through TSLF_WriteReadModeParam reads ParamLength bytes from
    ''' Param. Its Read partner fills Param up to ParamLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WriteParam", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WriteParam(ByVal Index As Int32, <[In]()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output partner of TSLF_WriteParam.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadParam", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ReadParam(ByVal Index As Int32, <Out()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same In-buffer convention as TSLF_WriteParam.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WritePrefix", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WritePrefix(ByVal Index As Int32, <[In]()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output partner of TSLF_WritePrefix.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadPrefix", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ReadPrefix(ByVal Index As Int32, <Out()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same In-buffer convention as TSLF_WriteParam.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WriteSuffix", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WriteSuffix(ByVal Index As Int32, <[In]()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output partner of TSLF_WriteSuffix.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadSuffix", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ReadSuffix(ByVal Index As Int32, <Out()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same In-buffer convention as TSLF_WriteParam.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WriteTermix", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WriteTermix(ByVal Index As Int32, <[In]()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output partner of TSLF_WriteTermix.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadTermix", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ReadTermix(ByVal Index As Int32, <Out()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same In-buffer convention as TSLF_WriteParam.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WritePostcode", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WritePostcode(ByVal Index As Int32, <[In]()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output partner of TSLF_WritePostcode.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadPostcode", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ReadPostcode(ByVal Index As Int32, <Out()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same In-buffer convention as TSLF_WriteParam.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WriteReadModeParam", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WriteReadModeParam(ByVal Index As Int32, <[In]()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Output partner of TSLF_WriteReadModeParam.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_ReadReadModeParam", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_ReadReadModeParam(ByVal Index As Int32, <Out()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Key bytes are only read, for ParamLength bytes from Param.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_WriteHitag2Key", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_WriteHitag2Key(ByVal Index As Int32, <[In]()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' Param receives output bounded by ParamLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_FDXA", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_FDXA(ByVal Index As Int32, <Out()> ByRef Param As Byte, ByVal ParamLength As Int32) As Int32
    End Function

    ''' <summary>
    ''' bListArray is written by native code and has no length argument beside it, so its size is
    ''' whatever the native side expects. code is read for codeLength bytes, and bList goes by
    ''' value.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_FDXA", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_FDXA(ByVal Index As Int32, ByVal Adr As Int32, <Out()> ByRef bListArray As Byte, <[In]()> ByRef code As Byte, ByVal codeLength As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' One call fills several caller variables at once: country, extended, reserved, animalAppl and
    ''' CRC as ByRef Int32s, plus theByte as a buffer bounded by theByteLength.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_FDXB", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Public Function TSLF_Read_FDXB(ByVal Index As Int32, <Out()> ByRef country As Int32, <Out()> ByRef theByte As Byte, ByVal theByteLength As Int32, <Out()> ByRef extended As Int32, <Out()> ByRef reserved As Int32, <Out()> ByRef animalAppl As Int32, <Out()> ByRef CRC As Int32) As Int32
    End Function

    ''' <summary>
    ''' Eleven positional parameters, mostly Int32 by value, so argument order is not checked by
    ''' type. bSerialNumber is written by native code, and cus is read for cusLength bytes.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_FDXB", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Public Function TSLF_Write_FDXB(ByVal Index As Int32, ByVal Adr As Int32, <Out()> ByRef bSerialNumber As Byte, ByVal snLength As Int32, <[In]()> ByRef cus As Byte, ByVal cusLength As Int32, ByVal country As Int32, ByVal extended As Int32, ByVal animalAppl As Int32, ByVal writeMode As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same signature as TSLF_Read_FDXB but a different export, so calling code can switch between
    ''' them by name alone.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_HDX", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_HDX(ByVal Index As Int32, <Out()> ByRef country As Int32, <Out()> ByRef theByte As Byte, ByVal theByteLength As Int32, <Out()> ByRef extended As Int32, <Out()> ByRef reserved As Int32, <Out()> ByRef animalAppl As Int32, <Out()> ByRef CRC As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same signature as TSLF_Write_FDXB, bound to its own export.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_HDX", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_HDX(ByVal Index As Int32, ByVal Adr As Int32, <Out()> ByRef bSerialNumber As Byte, ByVal snLength As Int32, <[In]()> ByRef cus As Byte, ByVal cusLength As Int32, ByVal country As Int32, ByVal extended As Int32, ByVal animalAppl As Int32, ByVal writeMode As Int32, ByVal bList As Int32) As Int32
    End Function

    ''' <summary>
    ''' Both results come back through ByRef Int32 variables.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_EN14803", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_EN14803(ByVal Index As Int32, <Out()> ByRef countryNumberDec As Int32, <Out()> ByRef entireIdentificationNumber As Int32) As Int32
    End Function

    ''' <summary>
    ''' Same outputs as TSLF_Read_EN14803, with Adr added as the second argument.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Read_EN14803HDX", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Read_EN14803HDX(ByVal Index As Int32, ByVal Adr As Int32, <Out()> ByRef countryNumberDec As Int32, <Out()> ByRef entireIdentificationNumber As Int32) As Int32
    End Function

    ''' <summary>
    ''' countryNumberDec is a ByRef Byte marked Out here, not an Int32 as in the read functions, so
    ''' the caller passes a Byte variable or array element. Note that writeMode follows bList, the
    ''' reverse of TSLF_Write_FDXB.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_Write_EN14803", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_Write_EN14803(ByVal Index As Int32, ByVal Adr As Int32, <Out()> ByRef countryNumberDec As Byte, ByVal entireIdentificationNumber As Int32, ByVal bList As Int32, ByVal writeMode As Int32) As Int32
    End Function

    ''' <summary>
    ''' The finished state lands in the caller's Byte through its address, separately from the
    ''' returned Int32.
    ''' </summary>
    <DllImport("TS_LF_SDK.DLL", EntryPoint:="TSLF_IsWriteFinished", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function TSLF_IsWriteFinished(ByVal Index As Int32, <Out()> ByRef bWriteFinished As Byte) As Int32
    End Function

End Module
