Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

Namespace ShockwaveFlashObjects

    ''' <summary>
    ''' This is a COM-imported class. The empty bodies marked InternalCall never run as .NET code;
    ''' the runtime forwards each call to the COM object behind the instance.
    ''' ClassInterfaceType.None means no class interface is generated, so callers reach the members
    ''' through IFlashObject, IDispatchEx or FlashObject. The Guid names the COM class that New
    ''' creates. TypeLibType stores a type-library flag value as metadata only.
    ''' </summary>
    <ComImport(), Guid("E0920E11-6B65-4D5D-9C58-B1FC5C07DC43"), ClassInterface(ClassInterfaceType.None), TypeLibType((CType(2, Int16)))> _
    Public Class FlashObjectClass
        Implements IFlashObject, FlashObject


        ''' <summary>
        ''' Each method here has one body that implements both the IFlashObject member and the
        ''' IDispatchEx member of the same name. A call through either interface therefore reaches
        ''' the same COM method. The DispIds rise by one, from 1610743808 to 1610743815, in
        ''' declaration order, and they match the ones in IFlashObject.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)> _
        Public Overridable Sub GetDispID(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal bstrName As String, <[In]()> ByVal grfdex As UInt32, <Out()> ByRef pid As Integer) Implements IFlashObject.GetDispID, IDispatchEx.GetDispID
        End Sub

        ''' <summary>
        ''' pdp is ByRef, so the DISPPARAMS structure is passed by pointer. pvarRes and rgvarRefArg
        ''' use UnmanagedType.Struct, which marshals an Object as a VARIANT. rgiRefArg is a single
        ''' ByRef UInt32, so only a pointer to its first element is sent, and cvarRefArg gives the
        ''' element count.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743809)> _
        Public Overridable Sub RemoteInvokeEx(<[In]()> ByVal id As Integer, <[In]()> ByVal lcid As UInt32, <[In]()> ByVal dwFlags As UInt32, <[In]()> ByRef pdp As stdole.DISPPARAMS, <Out(), MarshalAs(UnmanagedType.Struct)> ByRef pvarRes As Object, <Out()> ByRef pei As stdole.EXCEPINFO, <MarshalAs(UnmanagedType.Interface), [In]()> ByVal pspCaller As IServiceProvider, <[In]()> ByVal cvarRefArg As UInt32, <[In]()> ByRef rgiRefArg As UInt32, <MarshalAs(UnmanagedType.[Struct]), Out(), [In]()> ByRef rgvarRefArg As Object) Implements IFlashObject.RemoteInvokeEx, IDispatchEx.RemoteInvokeEx
        End Sub

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)> _
        Public Overridable Sub DeleteMemberByName(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal bstrName As String, <[In]()> ByVal grfdex As UInt32) Implements IFlashObject.DeleteMemberByName, IDispatchEx.DeleteMemberByName
        End Sub

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743811)> _
        Public Overridable Sub DeleteMemberByDispID(<[In]()> ByVal id As Integer) Implements IFlashObject.DeleteMemberByDispID, IDispatchEx.DeleteMemberByDispID
        End Sub

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)> _
        Public Overridable Sub GetMemberProperties(<[In]()> ByVal id As Integer, <[In]()> ByVal grfdexFetch As UInt32, <Out()> ByRef pgrfdex As UInt32) Implements IFlashObject.GetMemberProperties, IDispatchEx.GetMemberProperties
        End Sub

        ''' <summary>
        ''' The name comes back as a BSTR, which the marshaler turns into a .NET String.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743813)> _
        Public Overridable Sub GetMemberName(<[In]()> ByVal id As Integer, <Out()> <MarshalAs(UnmanagedType.BStr)> ByRef pbstrName As String) Implements IFlashObject.GetMemberName, IDispatchEx.GetMemberName
        End Sub

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)> _
        Public Overridable Sub GetNextDispID(<[In]()> ByVal grfdex As UInt32, <[In]()> ByVal id As Integer, <Out()> ByRef pid As Integer) Implements IFlashObject.GetNextDispID, IDispatchEx.GetNextDispID
        End Sub

        ''' <summary>
        ''' ppunk is marshaled as a bare IUnknown, so the caller receives an untyped Object and must
        ''' cast it to the interface it needs.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743815)> _
        Public Overridable Sub GetNameSpaceParent(<MarshalAs(UnmanagedType.IUnknown), Out()> ByRef ppunk As Object) Implements IFlashObject.GetNameSpaceParent, IDispatchEx.GetNameSpaceParent
        End Sub

    End Class

    ''' <summary>
    ''' This interface derives only from IUnknown, so no IDispatch methods come before its single
    ''' method in the vtable. Both arguments are passed by reference: the exception information and
    ''' a VARIANT.
    ''' </summary>
    <ComImport(), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("C5598E60-B307-11D1-B27D-006008C3FBFB")> _
    Public Interface ICanHandleException

        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub CanHandleException(<[In]()> ByRef pExcepInfo As stdole.EXCEPINFO, <MarshalAs(UnmanagedType.[Struct]), [In]()> ByRef pvar As Object)

    End Interface

    ''' <summary>
    ''' COM interop lays out this interface's vtable in declaration order. Reordering, adding or
    ''' removing members here shifts the slots and sends calls to the wrong COM method. The Guid
    ''' must match the interface identifier that the COM object accepts in QueryInterface.
    ''' </summary>
    <ComImport(), TypeLibType((CType(4096, Int16))), Guid("A6EF9860-C720-11D0-9337-00A0C90DCAA9")> _
    Public Interface IDispatchEx

        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub GetDispID(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal bstrName As String, <[In]()> ByVal grfdex As UInt32, <Out()> ByRef pid As Integer)

        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub RemoteInvokeEx(<[In]()> ByVal id As Integer, <[In]()> ByVal lcid As UInt32, <[In]()> ByVal dwFlags As UInt32, <[In]()> ByRef pdp As stdole.DISPPARAMS, <Out(), MarshalAs(UnmanagedType.[Struct])> ByRef pvarRes As Object, <Out()> ByRef pei As stdole.EXCEPINFO, <MarshalAs(UnmanagedType.Interface), [In]()> ByVal pspCaller As IServiceProvider, <[In]()> ByVal cvarRefArg As UInt32, <[In]()> ByRef rgiRefArg As UInt32, <MarshalAs(UnmanagedType.[Struct]), Out(), [In]()> ByRef rgvarRefArg As Object)

        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub DeleteMemberByName(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal bstrName As String, <[In]()> ByVal grfdex As UInt32)

        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub DeleteMemberByDispID(<[In]()> ByVal id As Integer)

        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub GetMemberProperties(<[In]()> ByVal id As Integer, <[In]()> ByVal grfdexFetch As UInt32, <Out()> ByRef pgrfdex As UInt32)

        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub GetMemberName(<[In]()> ByVal id As Integer, <MarshalAs(UnmanagedType.BStr), Out()> ByRef pbstrName As String)

        ''' <summary>
        ''' Takes the previous dispatch id in id and returns the following one in pid, which lets a
        ''' caller walk through the object's members one at a time.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub GetNextDispID(<[In]()> ByVal grfdex As UInt32, <[In]()> ByVal id As Integer, <Out()> ByRef pid As Integer)

        <MethodImpl(MethodImplOptions.InternalCall)> _
        Sub GetNameSpaceParent(<MarshalAs(UnmanagedType.IUnknown), Out()> ByRef ppunk As Object)

    End Interface

    ''' <summary>
    ''' In COM interop, a derived interface does not take over the base interface's vtable layout.
    ''' For that reason every IDispatchEx member is declared again here with Shadows, in the same
    ''' order, so these slots follow the inherited IUnknown and IDispatch ones. The DispIds let
    ''' late-bound callers reach the same methods by number.
    ''' </summary>
    <ComImport(), TypeLibType((CType(4288, Int16))), Guid("86230738-D762-4C50-A2DE-A753E5B1686F")> _
    Public Interface IFlashObject
        Inherits IDispatchEx

        ''' <summary>
        ''' Shadows hides IDispatchEx.GetDispID inside this interface. FlashObjectClass meets both
        ''' declarations with one method.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)> _
        Shadows Sub GetDispID(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal bstrName As String, <[In]()> ByVal grfdex As UInt32, <Out()> ByRef pid As Integer)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743809)> _
        Shadows Sub RemoteInvokeEx(<[In]()> ByVal id As Integer, <[In]()> ByVal lcid As UInt32, <[In]()> ByVal dwFlags As UInt32, <[In]()> ByRef pdp As stdole.DISPPARAMS, <Out(), MarshalAs(UnmanagedType.[Struct])> ByRef pvarRes As Object, <Out()> ByRef pei As stdole.EXCEPINFO, <MarshalAs(UnmanagedType.Interface), [In]()> ByVal pspCaller As IServiceProvider, <[In]()> ByVal cvarRefArg As UInt32, <[In]()> ByRef rgiRefArg As UInt32, <MarshalAs(UnmanagedType.[Struct]), Out(), [In]()> ByRef rgvarRefArg As Object)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)> _
        Shadows Sub DeleteMemberByName(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal bstrName As String, <[In]()> ByVal grfdex As UInt32)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743811)> _
        Shadows Sub DeleteMemberByDispID(<[In]()> ByVal id As Integer)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)> _
        Shadows Sub GetMemberProperties(<[In]()> ByVal id As Integer, <[In]()> ByVal grfdexFetch As UInt32, <Out()> ByRef pgrfdex As UInt32)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743813)> _
        Shadows Sub GetMemberName(<[In]()> ByVal id As Integer, <MarshalAs(UnmanagedType.BStr), Out()> ByRef pbstrName As String)

        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)> _
        Shadows Sub GetNextDispID(<[In]()> ByVal grfdex As UInt32, <[In]()> ByVal id As Integer, <Out()> ByRef pid As Integer)

        ''' <summary>
        ''' This is the last slot of this interface. A member added later must go below it, and
        ''' FlashObjectClass must implement it in the same order.
        ''' </summary>
        <MethodImpl(MethodImplOptions.InternalCall), DispId(1610743815)> _
        Shadows Sub GetNameSpaceParent(<MarshalAs(UnmanagedType.IUnknown), Out()> ByRef ppunk As Object)

    End Interface

End Namespace
