/*
 * Declares the managed side of a COM video capture control and its helper collections. _DVideoCap
 * lists the control's methods. Every call to it goes through IDispatch by DispId, with strings
 * crossing as BSTRs and many numbers as 16-bit shorts. _DVideoCapEvents is the source interface
 * the control calls back on. Each of its methods has a delegate with the same signature and a
 * matching event in _DVideoCapEvents_Event. VideoCap joins the methods and the events and names a
 * coclass, so new VideoCap() creates that class. The three creatable classes look entries up by
 * name or index and can be enumerated. Warning 1591 is turned off for all of these declarations
 * and turned back on at the end.
 */
#pragma warning disable 1591

namespace VIDEOCAPLib {
    
    
    /// <summary>
    /// _DVideoCap Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("9658F149-A4E1-4723-9250-C6E9260B15F3")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _DVideoCap {
        
        /// <summary>
        /// The control is called through IDispatch by DispId 64, not by name. Every id in this
        /// interface must therefore match the control's own numbering, or the call reaches a
        /// different member. The 16-bit result is whatever the control returns; nothing here gives
        /// it a meaning.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        System.Int16 Start();
        
        /// <summary>
        /// DispId 65. It takes no arguments and returns nothing, so the caller gets no success
        /// value to check after it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        void Stop();
        
        /// <summary>
        /// The file name is marshaled as a BSTR: a C# null becomes a null BSTR and "" becomes a
        /// zero-length one. The bool result comes back through the dispatch call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        bool SnapShot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFileName);
        
        /// <summary>
        /// This is one of four property-page calls, at DispIds 67, 69, 70 and 71. Each takes no
        /// arguments and returns a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        bool ShowVideoCapturePropertyPage();
        
        /// <summary>
        /// DispId 68 sits between the property-page ids. Like them, it takes no arguments and
        /// returns a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        bool ScanTVChannels();
        
        /// <summary>
        /// Property-page call at DispId 69. It has the same no-argument, bool-returning shape as
        /// the video one.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        bool ShowAudioCapturePropertyPage();
        
        /// <summary>
        /// Property-page call at DispId 70. It is declared apart from ShowVideoCapturePropertyPage,
        /// so each page is opened by its own call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        bool ShowVideoFormatPropertyPage();
        
        /// <summary>
        /// Last of the four property-page calls, at DispId 71.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        bool ShowCrossbarPropertyPage();
        
        /// <summary>
        /// All three arguments are signed 16-bit values, so anything outside -32768 to 32767 must
        /// be cast down first. For example, an unchecked (short)40000 wraps to 40000 - 65536 =
        /// -25536.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        void DrawTime(System.Int16 iX, System.Int16 iY, System.Int16 iDateFormat);
        
        /// <summary>
        /// The file name crosses as a BSTR, as in SnapShot. The quality is a 16-bit short, so an
        /// int quality value needs a cast before the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        bool SnapShotJPEG([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFileName, System.Int16 iJPEGQuality);
        
        /// <summary>
        /// DispId 74. It takes no arguments and returns nothing, so the call itself gives no sign
        /// of whether anything was paused.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        void Pause();
        
        /// <summary>
        /// DispId 75. It is declared with the same empty signature as Pause, and neither reports a
        /// result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        void Resume();
        
        /// <summary>
        /// The result is a plain Int32, not an IntPtr. An API that takes an IntPtr, such as
        /// Image.FromHbitmap, needs it wrapped first, as in new IntPtr(value).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        System.Int32 SnapShot2HBITMAP();
        
        /// <summary>
        /// The returned COM interface pointer is marshaled as an interface and wrapped as a
        /// stdole.StdPicture runtime callable wrapper. Callers therefore need a reference to the
        /// stdole assembly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        stdole.StdPicture SnapShot2Picture();
        
        /// <summary>
        /// Width and height are 16-bit shorts, so sizes above 32767 can't be passed. A larger int
        /// wraps when cast.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        void ResizeControl(System.Int16 iwidth, System.Int16 iheight);
        
        /// <summary>
        /// The single argument is a 16-bit short. Its units and allowed values are set by the
        /// control, not by this declaration.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        void Rotate(System.Int16 iValue);
        
        /// <summary>
        /// Takes a 16-bit device index and returns a bool from the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        bool RefreshAudioInputPin(System.Int16 iAudioDeviceIndex);
        
        /// <summary>
        /// Takes a 16-bit index like RefreshAudioInputPin but returns nothing, so unlike that call
        /// it gives no success flag.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(81)]
        void RefreshVideoDevice(System.Int16 iVideoDeviceIndex);
        
        /// <summary>
        /// A C# bool passed through IDispatch travels as a VARIANT_BOOL, with -1 for true and 0 for
        /// false.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(82)]
        void ShowFullScreen(bool bFullScreen);
        
        /// <summary>
        /// No arguments and no result. UnRegisterMsg, at the next DispId (84), has the same empty
        /// signature.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(83)]
        void RegisterMsg();
        
        /// <summary>
        /// DispId 84. It takes nothing and returns nothing, the same shape as RegisterMsg.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(84)]
        void UnRegisterMsg();
        
        /// <summary>
        /// The URL crosses as a BSTR and the control returns a bool. StopIPCamera, at DispId 86,
        /// takes no arguments at all.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(85)]
        bool StartIPCamera([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strURL);
        
        /// <summary>
        /// No URL or other argument is passed, and no result comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(86)]
        void StopIPCamera();
        
        /// <summary>
        /// Every call from DispId 87 to 99 takes a 16-bit iIndex as its first argument. InvertColor
        /// at 100 is the first one without it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(87)]
        void ShowImage(System.Int16 iIndex, bool bShow);
        
        /// <summary>
        /// OLE_COLOR is a 32-bit value; the ComAliasName only records the type library name.
        /// ColorTranslator.ToOle(Color.Red) gives 0x000000FF (255), which is passed here cast to
        /// uint.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(88)]
        void TextColor(System.Int16 iIndex, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrColor);
        
        /// <summary>
        /// Six arguments: the index, 16-bit x and y, a BSTR path, an OLE_COLOR transparent colour
        /// as uint, and a 16-bit alpha value. Argument order must match the control's dispatch
        /// signature exactly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(89)]
        void DrawImage(System.Int16 iIndex, System.Int16 iX, System.Int16 iY, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strImagePath, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTranColor, System.Int16 iAlphaValue);
        
        /// <summary>
        /// The font name crosses as a BSTR, together with the 16-bit index used by the other
        /// overlay calls.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(90)]
        void TextFontName(System.Int16 iIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFontName);
        
        /// <summary>
        /// The font size is a 16-bit short, so a float or int size must be converted first.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(91)]
        void TextFontSize(System.Int16 iIndex, System.Int16 iFontSize);
        
        /// <summary>
        /// The bool is sent as a VARIANT_BOOL, as in ShowFullScreen, together with the 16-bit
        /// index.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(92)]
        void ShowText(System.Int16 iIndex, bool bShow);
        
        /// <summary>
        /// The coordinates are 16-bit, as in DrawTime, and the text crosses as a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(93)]
        void DrawText(System.Int16 iIndex, System.Int16 iX, System.Int16 iY, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strText);
        
        /// <summary>
        /// TextFontStyle (94) and TextStyle (95) are separate calls with separate DispIds. Each
        /// takes its own 16-bit code whose values the control defines.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(94)]
        void TextFontStyle(System.Int16 iIndex, System.Int16 iFontStyle);
        
        /// <summary>
        /// A different setting from TextFontStyle, even though both take the same index-plus-short
        /// argument pair.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(95)]
        void TextStyle(System.Int16 iIndex, System.Int16 iTextStyle);
        
        /// <summary>
        /// The back colour is an OLE_COLOR passed as uint; build it the same way as for TextColor.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(96)]
        void SetOutlineTextBackColor(System.Int16 iIndex, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrBack);
        
        /// <summary>
        /// Same index-plus-OLE_COLOR shape as SetOutlineTextBackColor, at the next DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(97)]
        void SetOutlineTextBorderColor(System.Int16 iIndex, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrBorder);
        
        /// <summary>
        /// This is the only overlay call that returns a value, a 16-bit short. It takes the index,
        /// a 16-bit hatch style and two OLE_COLOR values as uint.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(98)]
        System.Int16 SetHashBrushValue(System.Int16 iIndex, System.Int16 iHatchStyle, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrForeColor, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrBackColor);
        
        /// <summary>
        /// The image path crosses as a BSTR. No result comes back to tell whether the control could
        /// use it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(99)]
        void SetTextureBrushImage(System.Int16 iIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strImage);
        
        /// <summary>
        /// Takes only a bool, with no overlay index, unlike DispIds 87 to 99.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        void InvertColor(bool bInvert);
        
        /// <summary>
        /// -552 is the standard OLE DISPID_ABOUTBOX, the reserved id containers invoke to show a
        /// control's About box.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        void AboutBox();
    }
    
    /// <summary>
    /// _DVideoCapEvents Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("ABF03C56-83E8-4357-8911-AD53A36F750C")]
    public interface _DVideoCapEvents {
        
        /// <summary>
        /// -600 is the standard stock DISPID_CLICK event id. The control raises it with no
        /// arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-600)]
        void Click();
        
        /// <summary>
        /// -606 is the stock DISPID_MOUSEMOVE id. Button and Shift are 16-bit, and the
        /// OLE_XPOS_PIXELS and OLE_YPOS_PIXELS aliases mark x and y as pixel positions in 32-bit
        /// ints.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-606)]
        void MouseMove(System.Int16 Button, System.Int16 Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// -601 is the stock DISPID_DBLCLICK id, raised with no arguments like Click.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-601)]
        void DblClick();
        
        /// <summary>
        /// The control's own events use positive ids starting at 1. Here it passes two 32-bit
        /// counts.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void Capturing(int lFrame, int lDropFrame);
        
        /// <summary>
        /// pBuffer is a ref Int32, and the length comes separately as an int. The matching delegate
        /// repeats this signature with ref, so every handler must declare the parameter as ref too.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void SampleBuffer(System.Int16 iwidth, System.Int16 iheight, double iSampleTime, ref System.Int32 pBuffer, int iBufferLen);
        
        /// <summary>
        /// DispId 3, the last event. It carries no arguments, so a handler learns only that it
        /// fired.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void DeviceChange();
    }

    /// <summary>
    /// _DVideoCapEvents_ClickEventHandler 委托类
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DVideoCapEvents_ClickEventHandler();
    
    
    /// <summary>
    /// _DVideoCapEvents_MouseMoveEventHandler 委托类
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DVideoCapEvents_MouseMoveEventHandler(System.Int16 Button, System.Int16 Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    
    /// <summary>
    /// _DVideoCapEvents_DblClickEventHandler 委托类
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DVideoCapEvents_DblClickEventHandler();
    
    
    /// <summary>
    /// _DVideoCapEvents_CapturingEventHandler 委托类
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DVideoCapEvents_CapturingEventHandler(int lFrame, int lDropFrame);
    
    
    /// <summary>
    /// _DVideoCapEvents_SampleBufferEventHandler 委托类
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DVideoCapEvents_SampleBufferEventHandler(System.Int16 iwidth, System.Int16 iheight, double iSampleTime, ref System.Int32 pBuffer, int iBufferLen);
    
    
    /// <summary>
    /// _DVideoCapEvents_DeviceChangeEventHandler 委托类
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DVideoCapEvents_DeviceChangeEventHandler();
    
    /// <summary>
    /// The events of the _DVideoCapEvents source interface, one for each of its methods, as .NET
    /// events.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public interface _DVideoCapEvents_Event {
        
        /// <summary>
        /// Each event here has the same name as a method of _DVideoCapEvents and uses the delegate
        /// that copies that method's parameters. A handler must therefore match the COM event's
        /// signature exactly.
        /// </summary>
        event _DVideoCapEvents_ClickEventHandler Click;
        
        /// <summary>
        /// The handler receives the two 16-bit values and the two pixel ints in the order MouseMove
        /// declares them.
        /// </summary>
        event _DVideoCapEvents_MouseMoveEventHandler MouseMove;
        
        /// <summary>
        /// Uses a parameterless delegate, like Click.
        /// </summary>
        event _DVideoCapEvents_DblClickEventHandler DblClick;
        
        /// <summary>
        /// The handler gets the two 32-bit counts of the Capturing event method.
        /// </summary>
        event _DVideoCapEvents_CapturingEventHandler Capturing;
        
        /// <summary>
        /// The handler's signature includes ref Int32 pBuffer, as on the event method.
        /// </summary>
        event _DVideoCapEvents_SampleBufferEventHandler SampleBuffer;
        
        /// <summary>
        /// Uses a parameterless delegate, like Click and DblClick.
        /// </summary>
        event _DVideoCapEvents_DeviceChangeEventHandler DeviceChange;
    }
    
    /// <summary>
    /// Coclass interface of the capture control: _DVideoCap with its events.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("9658F149-A4E1-4723-9250-C6E9260B15F3")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(VideoCapClass))]
    public interface VideoCap : _DVideoCap, _DVideoCapEvents_Event {
    }
    
    /// <summary>
    /// One video capture device, as the control lists it.
    /// </summary>
    public interface Device {
        
        /// <summary>
        /// Get-only, so a Device gives its name but offers no way to set it.
        /// </summary>
        string Name { get; }
    }
    
    /// <summary>
    /// The video capture devices attached, in the control's order; the position of a device is the
    /// index that the control's Device property takes.
    /// </summary>
    public interface Devices : System.Collections.IEnumerable {
    }

    /// <summary>
    /// Because of ComImport and the GUID, new VideoInputsClass() asks COM for the object registered
    /// under that CLSID, and each extern member forwards to it. ClassInterfaceType.None means no
    /// class interface is generated, so callers go through the implemented interfaces.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.GuidAttribute("A70FCE9D-3CAF-4BB1-81D1-122378FB2BAC")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class VideoInputsClass : IVideoInputs, VideoInputs, System.Collections.IEnumerable {
        
        /// <summary>
        /// Looks up a name passed as a BSTR and returns a 16-bit index. FindVideoInputName, at
        /// DispId 3, maps the other way.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short FindVideoInput([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strVideoInput);
        
        /// <summary>
        /// The index is a short, so only indices up to 32767 can be asked for. The BSTR result is
        /// returned as a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string FindVideoInputName(short index);
        
        /// <summary>
        /// -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the control's IEnumVARIANT
        /// as an IEnumerator, so foreach works and yields each entry as object. FRestricted hides
        /// the member from scripting callers.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, " +
            "CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a" +
            "3a")]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// VideoFormatsClass
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.GuidAttribute("D1BF552D-235F-487D-B886-BEA11B61149B")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class VideoFormatsClass : IVideoFormats, VideoFormats, System.Collections.IEnumerable {
        
        /// <summary>
        /// Maps a format name, passed as a BSTR, to a 16-bit index. The three calls after it take
        /// such an index.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short FindVideoFormat([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strVideoFormat);
        
        /// <summary>
        /// Takes a 16-bit index and returns the height as a 32-bit int. Width comes from a separate
        /// call, FindVideoFormatWidth.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int FindVideoFormatHeight(short index);
        
        /// <summary>
        /// Same index-to-int shape as FindVideoFormatHeight, at DispId 4.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int FindVideoFormatWidth(short index);
        
        /// <summary>
        /// Returns the name for a 16-bit index as a managed string, the reverse direction of
        /// FindVideoFormat.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string FindVideoFormatName(short index);
        
        /// <summary>
        /// Same DISPID_NEWENUM enumerator marshaling as VideoInputsClass.GetEnumerator, so foreach
        /// works over the formats too.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, " +
            "CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a" +
            "3a")]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// WMVProfilesClass
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.GuidAttribute("C074F5D8-D530-45CF-A1DE-B492D499967C")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class WMVProfilesClass : IWMVProfiles, WMVProfiles, System.Collections.IEnumerable {
        
        /// <summary>
        /// Maps a profile name, passed as a BSTR, to a 16-bit index for FindWMVProfileDesc and
        /// FindWMVProfileName.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short FindWMVProfile([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strProfile);
        
        /// <summary>
        /// Returns the description string for a 16-bit index. It is a separate call from the name
        /// lookup at DispId 4.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string FindWMVProfileDesc(short index);
        
        /// <summary>
        /// Returns the name string for a 16-bit index, the reverse of FindWMVProfile.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string FindWMVProfileName(short index);
        
        /// <summary>
        /// Same DISPID_NEWENUM enumerator marshaling as the other two classes, so each profile
        /// entry arrives as object in foreach.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, " +
            "CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a" +
            "3a")]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
#pragma warning restore 1591
