' Declares the COM contract an add-in implements so its host can drive it through connection,
' add-in list changes, startup completion, shutdown and disconnection. ComImport with the fixed
' GUID binds the interface to the existing COM definition, and the two enums carry the numeric
' codes that the host passes to the connect and disconnect calls.
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

Namespace Extensibility

    ''' <summary>
    ''' Dual means callers may bind either by vtable slot or by DispId, so both member order and
    ''' DispIds must stay as declared.
    ''' </summary>
    <ComImport(), _
    GuidAttribute("B65AD801-ABAF-11D0-BB8B-00A0C90F2744"), _
    TypeLibType(TypeLibTypeFlags.FDispatchable Or TypeLibTypeFlags.FDual)> _
     Public Interface IDTExtensibility2

        ''' <summary>
        ''' Every method takes custom ByRef as a SafeArray of VARIANT, which marshals back to the
        ''' caller as an in/out array.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1)> _
        Sub OnConnection(<[In](), MarshalAs(UnmanagedType.IDispatch)> ByVal Application As Object, _
            <[In]()> ByVal ConnectMode As ext_ConnectMode, _
            <[In](), MarshalAs(UnmanagedType.IDispatch)> ByVal AddInInst As Object, _
            <[In](), MarshalAs(UnmanagedType.SafeArray, SafeArraySubType:=VarEnum.VT_VARIANT)> ByRef custom As Array)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(2)> _
        Sub OnDisconnection(<[In]()> ByVal RemoveMode As ext_DisconnectMode, _
         <[In](), MarshalAs(UnmanagedType.SafeArray, SafeArraySubType:=VarEnum.VT_VARIANT)> ByRef custom As Array)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(3)> _
        Sub OnAddInsUpdate(<[In](), MarshalAs(UnmanagedType.SafeArray, SafeArraySubType:=VarEnum.VT_VARIANT)> ByRef custom As Array)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(4)> _
        Sub OnStartupComplete(<[In](), MarshalAs(UnmanagedType.SafeArray, SafeArraySubType:=VarEnum.VT_VARIANT)> ByRef custom As Array)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(5)> _
        Sub OnBeginShutdown(<[In](), MarshalAs(UnmanagedType.SafeArray, SafeArraySubType:=VarEnum.VT_VARIANT)> ByRef custom As Array)

    End Interface
    '  The values for this enum are defined in the extensibilty model 
    '   The only value allowed to be modified is ext_cm_External,
    '   Which allows specifying how the Add-In is loaded.

    <GuidAttribute("289E9AF1-4973-11D1-AE81-00A0C90F26F4")> _
     Public Enum ext_ConnectMode
        ''' <summary>
        ''' The values are listed out of numeric order, and each number must equal the host's code;
        ''' for example, External is 2, not 3.
        ''' </summary>
        ext_cm_AfterStartup = 0
        ext_cm_CommandLine = 3
        ext_cm_External = 2
        ext_cm_Solution = 4
        ext_cm_Startup = 1
        ext_cm_UISetup = 5
    End Enum

    ' The values for this enum are defined in the extensibilty model 
    <GuidAttribute("289E9AF2-4973-11D1-AE81-00A0C90F26F4")> _
     Public Enum ext_DisconnectMode
        ''' <summary>
        ''' These codes are compared against values sent by the host, so renumbering one breaks
        ''' matching on the disconnect reason.
        ''' </summary>
        ext_dm_HostShutdown = 0
        ext_dm_SolutionClosed = 3
        ext_dm_UISetupComplete = 2
        ext_dm_UserClosed = 1
    End Enum


End Namespace
