/*
 * Declares the managed bindings for a COM animated GIF control. IAniGIF carries calls from .NET
 * into the control, and IAniGIFEvents describes the event interface the control calls back on. The
 * delegates give each of those events a matching managed signature. The runtime implements every
 * member by marshalling through COM, so names, DispIds, parameter types and declaration order must
 * agree with the control's type library.
 */
namespace AniGIFCtrl
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using stdole;

    /// <summary>
    /// No InterfaceType attribute is given, so the interface defaults to dual and calls can bind
    /// through vtable slots in declaration order as well as by DispId. Reordering, inserting or
    /// removing members shifts later slots and sends calls to the wrong native method.
    /// </summary>
    [ComImport, Guid("82351440-9094-11D1-A24B-00A0C932C7DF"), TypeLibType((short) 0x1050)]
    public interface IAniGIF
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        void Play();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        void Stop();
        /// <summary>
        /// FileName is marshalled as a BSTR for the call, and a null string arrives at the control
        /// as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        short ReadGIF([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")]
        IPictureDisp GetFrame([In] short Frame);
        /// <summary>
        /// The get_ prefix with SpecialName makes this the getter of a COM property indexed by
        /// Frame; FrameLeft and FrameTop below have the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10), SpecialName]
        short get_FrameHeight([In] short Frame);
        [DispId(0x11), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        short get_FrameLeft([In] short Frame);
        [SpecialName, DispId(0x12), MethodImpl(MethodImplOptions.InternalCall)]
        short get_FrameTop([In] short Frame);
        /// <summary>
        /// The let_ prefix marks a by-value property put rather than a putref; BackgroundPicture
        /// below uses the same form.
        /// </summary>
        [SpecialName, DispId(0x19), MethodImpl(MethodImplOptions.InternalCall)]
        void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] IPictureDisp pVal);
        [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall)]
        void ReadGIF2([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1f), SpecialName]
        void let_BackgroundPicture([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] IPictureDisp pVal);
        [DispId(0x20), MethodImpl(MethodImplOptions.InternalCall)]
        void StopReadGIF();
        [DispId(0x21), MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh();
        /// <summary>
        /// -552 is the standard OLE DISPID_ABOUTBOX, the fixed id that containers use to find an
        /// About command.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
    }

    /// <summary>
    /// This is a pure dispinterface, so events arrive through IDispatch::Invoke keyed by DispId.
    /// Here the ids, not the member order, must match what the control fires.
    /// </summary>
    [ComImport, Guid("5252AC41-94BB-11D1-B2E7-444553540000"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType((short) 0x1000)]
    public interface IAniGIFEvents
    {
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Step();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void ReadFinished();
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlayFinished();
        /// <summary>
        /// Ids -600 to -607 are the standard OLE stock event ids for click, double-click, key and
        /// mouse events.
        /// </summary>
        [DispId(-600), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
        [DispId(-602), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyDown([In] short keycode, [In] short shift);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-604)]
        void KeyUp([In] short keycode, [In] short shift);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-603)]
        void KeyPress([In] short keyascii);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-601)]
        void DblClick();
        /// <summary>
        /// The stdole pixel aliases tag x and y as pixel coordinates; Button and shift are the raw
        /// short values the control sends.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-605)]
        void MouseDown(short Button, short shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-606), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    }

    /// <summary>
    /// ComVisible(false) keeps these delegates out of COM exports. Each one mirrors the parameter
    /// list of the same-named IAniGIFEvents method, including its ComAliasName tags, so an event's
    /// arguments can be passed on unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void IAniGIFEvents_ClickEventHandler();

    [ComVisible(false)]
    public delegate void IAniGIFEvents_DblClickEventHandler();

    [ComVisible(false)]
    public delegate void IAniGIFEvents_KeyDownEventHandler([In] short keycode, [In] short shift);

    [ComVisible(false)]
    public delegate void IAniGIFEvents_KeyPressEventHandler([In] short keyascii);

    [ComVisible(false)]
    public delegate void IAniGIFEvents_KeyUpEventHandler([In] short keycode, [In] short shift);

    [ComVisible(false)]
    public delegate void IAniGIFEvents_MouseDownEventHandler(short Button, short shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void IAniGIFEvents_MouseMoveEventHandler(short Button, short shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void IAniGIFEvents_MouseUpEventHandler(short Button, short shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void IAniGIFEvents_PlayFinishedEventHandler();

    [ComVisible(false)]
    public delegate void IAniGIFEvents_ReadFinishedEventHandler();

    [ComVisible(false)]
    public delegate void IAniGIFEvents_StepEventHandler();
}
