' Declares early-bound COM interop views of an Office command bar and of a control on it. A caller
' reaches a live COM object through them by casting it to the interface, which queries the object
' for the interface ID in the Guid attribute. CommandBar hands out its controls through Controls,
' a CommandBarControl leads back to its bar through Parent, and Copy and Move return further
' CommandBarControl references. Early-bound calls use vtable slots set by declaration order, with
' the _VtblGap members standing for skipped slots, while late-bound calls use each member's
' DispId, so both must keep matching the server's type library.
Imports System.Runtime.InteropServices

Namespace Office


    ''' <summary>
    ''' Marked dual and dispatchable, so the same object answers both vtable calls and IDispatch
    ''' calls by DispId; if a cast to this interface finds that the object does not support the
    ''' Guid, the runtime throws InvalidCastException.
    ''' </summary>
    <System.Runtime.InteropServices.ComImportAttribute()> _
    <System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual Or System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible Or System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)> _
    <System.Runtime.InteropServices.GuidAttribute("000C0304-0000-0000-C000-000000000046")> _
    Public Interface CommandBar

#Region "Methods"

        ''' <summary>
        ''' Reserves 19 vtable slots in front of Application, so its getter and every member after
        ''' it sit at the positions the server uses; deleting or resizing this gap shifts them all.
        ''' </summary>
        <System.Runtime.CompilerServices.SpecialNameAttribute()> _
        Sub _VtblGap1_19()

        ''' <summary>
        ''' Marshaled as IDispatch and typed Object, so the result is reached only late bound;
        ''' CommandBarControl.Parent, by contrast, returns a typed CommandBar.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610809344)> _
        ReadOnly Property Application() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)> System.Object

        <System.Runtime.InteropServices.DispIdAttribute(1610809345)> _
        ReadOnly Property Creator() As System.Int32

        ''' <summary>
        ''' Boolean members marshal as VARIANT_BOOL by default on COM interfaces, which is why
        ''' neither this nor the other Boolean members carry a MarshalAs attribute.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874880)> _
        ReadOnly Property BuiltIn() As System.Boolean

        ''' <summary>
        ''' A read/write property occupies two slots, one per accessor, and the string travels as a
        ''' BSTR in both directions.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874881)> _
        Property Context() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        ''' <summary>
        ''' Typed as CommandBarControls, so the returned pointer is queried for that interface;
        ''' since CommandBarControls declares no members, reading the collection's contents still
        ''' needs late binding.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874883)> _
        ReadOnly Property Controls() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)> CommandBarControls

        ''' <summary>
        ''' InternalCall leaves the body to the runtime, which forwards the call through the
        ''' interface's slot to the COM object; every method below marked this way works the same.
        ''' </summary>
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874884)> _
        Sub Delete()

        ''' <summary>
        ''' Skips 5 vtable slots between Delete and Index. Late-bound calls use the DispIds, but
        ''' early-bound calls depend on this gap.
        ''' </summary>
        <System.Runtime.CompilerServices.SpecialNameAttribute()> _
        Sub _VtblGap26_5()

        ''' <summary>
        ''' Index's DispId sits six above Delete's, one for Delete and five for the gap. Across both
        ''' interfaces, DispIds in this block rise by one after a method or a read-only property and
        ''' by two after a read/write property.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874890)> _
        ReadOnly Property Index() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874891)> _
        ReadOnly Property InstanceId() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874892)> _
        Property Left() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874894)> _
        Property Name() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        <System.Runtime.InteropServices.DispIdAttribute(1610874896)> _
        Property NameLocal() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        <System.Runtime.InteropServices.DispIdAttribute(1610874898)> _
        ReadOnly Property Parent() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)> System.Object

        ''' <summary>
        ''' Enum values cross as their integers, so a number with no MsoBarPosition member, assigned
        ''' through a cast, reaches the server unchanged.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874899)> _
        Property Position() As MsoBarPosition

        <System.Runtime.InteropServices.DispIdAttribute(1610874901)> _
        Property RowIndex() As System.Int32

        ''' <summary>
        ''' A protection setting may combine several MsoBarProtection bits; reading back 6 means
        ''' msoBarNoResize plus msoBarNoMove, for which the enum has no single name.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874903)> _
        Property Protection() As MsoBarProtection

        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874905)> _
        Sub Reset()

        ''' <summary>
        ''' Both coordinates are Object marshaled as VARIANT. Leaving one at Nothing sends an empty
        ''' VARIANT, whereas passing Type.Missing sends the marker COM uses for an omitted argument.
        ''' </summary>
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874906)> _
        Sub ShowPopup(<System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)> Optional ByVal x As System.Object = Nothing, <System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)> Optional ByVal y As System.Object = Nothing)

        <System.Runtime.InteropServices.DispIdAttribute(1610874907)> _
        Property Top() As System.Int32

        ''' <summary>
        ''' Type is a Visual Basic keyword, hence the brackets; callers write bar.Type or bar.[Type]
        ''' and get an MsoBarType value, 0, 1 or 2 for the named members.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874909)> _
        ReadOnly Property [Type]() As MsoBarType

        <System.Runtime.InteropServices.DispIdAttribute(1610874910)> _
        Property Visible() As System.Boolean

        <System.Runtime.InteropServices.DispIdAttribute(1610874912)> _
        Property Width() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874914)> _
        Property AdaptiveMenu() As System.Boolean

        <System.Runtime.InteropServices.DispIdAttribute(1610874916)> _
        ReadOnly Property Id() As System.Int32

#End Region

    End Interface

    ''' <summary>
    ''' Early-bound view of the controls on a command bar, the type of CommandBar.Controls. Nothing
    ''' here calls a member of it, so it declares none.
    ''' </summary>
    <System.Runtime.InteropServices.ComImportAttribute()> _
    <System.Runtime.InteropServices.Guid("000C0306-0000-0000-C000-000000000046")> _
    <System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual Or System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)> _
    Public Interface CommandBarControls

    End Interface

    ''' <summary>
    ''' Interface for a single control, laid out like CommandBar: a 19-slot gap, then Application
    ''' and Creator, then the control's own members in slot order, each also carrying a DispId for
    ''' late-bound calls.
    ''' </summary>
    <System.Runtime.InteropServices.ComImportAttribute()> _
    <System.Runtime.InteropServices.Guid("000C0308-0000-0000-C000-000000000046")> _
    <System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual Or System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)> _
    Public Interface CommandBarControl
#Region "Methods"

        ''' <summary>
        ''' Same 19-slot reservation as in CommandBar; it must stay first so Application and Creator
        ''' keep their slots here too.
        ''' </summary>
        <System.Runtime.CompilerServices.SpecialNameAttribute()> _
        Sub _VtblGap1_19()

        <System.Runtime.InteropServices.DispIdAttribute(1610809344)> _
        ReadOnly Property Application() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)> System.Object

        <System.Runtime.InteropServices.DispIdAttribute(1610809345)> _
        ReadOnly Property Creator() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874880)> _
        Property BeginGroup() As System.Boolean

        <System.Runtime.InteropServices.DispIdAttribute(1610874882)> _
        ReadOnly Property BuiltIn() As System.Boolean

        <System.Runtime.InteropServices.DispIdAttribute(1610874883)> _
        Property Caption() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        <System.Runtime.InteropServices.DispIdAttribute(1610874885)> _
        ReadOnly Property Control() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)> System.Object

        ''' <summary>
        ''' Bar and Before go across as VARIANTs and default to empty ones when left out; the copy
        ''' comes back as a typed CommandBarControl, usable early bound without a cast.
        ''' </summary>
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874886)> _
        Function Copy(<System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)> Optional ByVal Bar As System.Object = Nothing, <System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)> Optional ByVal Before As System.Object = Nothing) As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)> CommandBarControl

        ''' <summary>
        ''' Temporary is also a VARIANT; Nothing sends an empty one, not an omitted-argument marker.
        ''' </summary>
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874887)> _
        Sub Delete(<System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)> Optional ByVal Temporary As System.Object = Nothing)

        <System.Runtime.InteropServices.DispIdAttribute(1610874888)> _
        Property DescriptionText() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        <System.Runtime.InteropServices.DispIdAttribute(1610874890)> _
        Property Enabled() As System.Boolean

        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874892)> _
        Sub Execute()

        <System.Runtime.InteropServices.DispIdAttribute(1610874893)> _
        Property Height() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874895)> _
        Property HelpContextId() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874897)> _
        Property HelpFile() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        <System.Runtime.InteropServices.DispIdAttribute(1610874899)> _
        ReadOnly Property Id() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874900)> _
        ReadOnly Property Index() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874901)> _
        ReadOnly Property InstanceId() As System.Int32

        ''' <summary>
        ''' Marshals its arguments and result exactly as Copy does.
        ''' </summary>
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874902)> _
        Function Move(<System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)> Optional ByVal Bar As System.Object = Nothing, <System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)> Optional ByVal Before As System.Object = Nothing) As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)> CommandBarControl

        ''' <summary>
        ''' Left, like Top, Id and Index, is read-only on a control, whereas CommandBar declares
        ''' Left and Top read/write; giving this one a setter would add a slot and shift every later
        ''' member.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874903)> _
        ReadOnly Property Left() As System.Int32

        ''' <summary>
        ''' Carries an MsoControlOLEUsage value, 0 through 3 for the named members.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874904)> _
        Property OLEUsage() As MsoControlOLEUsage

        <System.Runtime.InteropServices.DispIdAttribute(1610874906)> _
        Property OnAction() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        ''' <summary>
        ''' Typed as CommandBar, so code can step from a control to its bar's Position, Protection
        ''' or Controls without late binding.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874908)> _
        ReadOnly Property Parent() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)> CommandBar

        <System.Runtime.InteropServices.DispIdAttribute(1610874909)> _
        Property Parameter() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        <System.Runtime.InteropServices.DispIdAttribute(1610874911)> _
        Property Priority() As System.Int32

        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874913)> _
        Sub Reset()

        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.DispIdAttribute(1610874914)> _
        Sub SetFocus()

        <System.Runtime.InteropServices.DispIdAttribute(1610874915)> _
        Property Tag() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        <System.Runtime.InteropServices.DispIdAttribute(1610874917)> _
        Property TooltipText() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> System.String

        <System.Runtime.InteropServices.DispIdAttribute(1610874919)> _
        ReadOnly Property Top() As System.Int32

        ''' <summary>
        ''' Returns an MsoControlType; its named values cover 0 through 26 with no repeats, so only
        ''' values outside that range have no name.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874920)> _
        ReadOnly Property [Type]() As MsoControlType

        <System.Runtime.InteropServices.DispIdAttribute(1610874921)> _
        Property Visible() As System.Boolean

        <System.Runtime.InteropServices.DispIdAttribute(1610874923)> _
        Property Width() As System.Int32

        <System.Runtime.InteropServices.DispIdAttribute(1610874925)> _
        ReadOnly Property IsPriorityDropped() As System.Boolean

        ''' <summary>
        ''' Reserved1 to Reserved7 are hidden from type browsers by FHidden, yet each still takes
        ''' one slot and one DispId, 1610874926 through 1610874932, and together they close the
        ''' layout after IsPriorityDropped.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1610874926)> _
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)> _
        Sub Reserved1()

        <System.Runtime.InteropServices.DispIdAttribute(1610874927)> _
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)> _
        Sub Reserved2()

        <System.Runtime.InteropServices.DispIdAttribute(1610874928)> _
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)> _
        Sub Reserved3()

        <System.Runtime.InteropServices.DispIdAttribute(1610874929)> _
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)> _
        Sub Reserved4()

        <System.Runtime.InteropServices.DispIdAttribute(1610874930)> _
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)> _
        Sub Reserved5()

        <System.Runtime.InteropServices.DispIdAttribute(1610874931)> _
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)> _
        Sub Reserved6()

        <System.Runtime.InteropServices.DispIdAttribute(1610874932)> _
        <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)> _
        Sub Reserved7()

#End Region

    End Interface

End Namespace
