' Declares the COM interfaces for Office ribbon customization: one to refresh the ribbon, one
' describing a clicked control, and one through which the host asks for the ribbon markup.
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

Namespace Office

    <ComImport(), _
    TypeLibType(TypeLibTypeFlags.FDispatchable Or TypeLibTypeFlags.FDual), _
    Guid("000C03A7-0000-0000-C000-000000000046")> _
    Public Interface IRibbonUI

        ''' <summary>
        ''' Invalidate redraws every custom control, while InvalidateControl redraws only the one
        ''' whose id it is given.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1)> Sub Invalidate()
        <MethodImpl(MethodImplOptions.InternalCall), DispId(2)> Sub InvalidateControl(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal ControlID As String)

    End Interface


    <ComImport(), _
    TypeLibType(TypeLibTypeFlags.FDispatchable Or TypeLibTypeFlags.FDual), _
    Guid("000C0395-0000-0000-C000-000000000046")> _
    Public Interface IRibbonControl

        ''' <summary>
        ''' Without InternalCall, these are plain dispatch properties read by DispId.
        ''' </summary>
        <DispId(1)> ReadOnly Property Id() As <MarshalAs(UnmanagedType.BStr)> String
        <DispId(2)> ReadOnly Property Context() As <MarshalAs(UnmanagedType.IDispatch)> Object
        <DispId(3)> ReadOnly Property Tag() As <MarshalAs(UnmanagedType.BStr)> String

    End Interface


    <ComImport(), _
    TypeLibType(TypeLibTypeFlags.FDispatchable Or TypeLibTypeFlags.FDual), _
    Guid("000C0396-0000-0000-C000-000000000046")> _
    Public Interface IRibbonExtensibility

        ''' <summary>
        ''' RibbonID selects which ribbon's markup to return as a BSTR string.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1)> Function GetCustomUI(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal RibbonID As String) As <MarshalAs(UnmanagedType.BStr)> String

    End Interface

End Namespace
