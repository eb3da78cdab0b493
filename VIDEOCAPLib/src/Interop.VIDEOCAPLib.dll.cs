/*
 * Declares the .NET view of a COM video capture component so managed code can call it through
 * IDispatch. Each I-prefixed interface is a dispatch interface whose members are invoked by their
 * DispId, so those numbers must match the component's type library, not the C# names or
 * declaration order. The plain-named interfaces point to a class whose Guid is the CLSID, so
 * writing new on them creates the COM object. The classes carry extern members that the runtime
 * routes to that object. Collections expose an enumerator through the standard DISPID_NEWENUM, and
 * the capture control class also raises events through a source interface.
 */
namespace VIDEOCAPLib
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceType 2 is InterfaceIsIDispatch and TypeLibType 0x1000 is FDispatchable, so every
    /// call is late-bound through IDispatch::Invoke with the DispId shown. The same pair recurs on
    /// each dispatch interface here, and the Guid must equal the component's interface IID or the
    /// QueryInterface behind a cast fails.
    /// </summary>
    [TypeLibType((short) 0x1000), ComImport, Guid("5C67BD7A-E0FA-41EF-8A03-F04DE42B9705"), InterfaceType((short) 2)]
    public interface ITVChannels : IEnumerable
    {
        /// <summary>
        /// Takes a channel name and returns a short. FindChannelNo and FindChannelSignal take a
        /// short index, so an int index from C# needs an explicit cast, and values outside
        /// -32768..32767 cannot be passed.
        /// </summary>
        [DispId(2), PreserveSig]
        short FindChannel([MarshalAs(UnmanagedType.BStr)] string strTVChannel);
        /// <summary>
        /// The BStr return marshaling turns the returned BSTR into a managed string and frees the
        /// native copy, so callers get an ordinary string with nothing to release.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [PreserveSig, DispId(3)]
        string FindChannelNo(short index);
        [PreserveSig, DispId(4)]
        int FindChannelSignal(short index);
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the IEnumVARIANT the component
        /// returns into an IEnumerator, which is what lets foreach walk the collection. TypeLibFunc
        /// 1 is FRestricted, which hides the member from type browsers. IEnumerator.Current is
        /// typed object, so callers cast each item.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc((short) 1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4), PreserveSig]
        IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Unlike IVideoCompressors.ShowPropertyPage, this member takes no index, so the call acts on
    /// whichever single compressor object it is made on.
    /// </summary>
    [TypeLibType((short) 0x1000), ComImport, Guid("23A87658-4229-4F90-8E1A-05EBB407B71B"), InterfaceType((short) 2)]
    public interface IVideoCompressor
    {
        [PreserveSig, DispId(2)]
        bool ShowPropertyPage();
    }

    [TypeLibType((short) 0x1000), Guid("19534C76-9593-4369-B2EF-7163D0AC5553"), ComImport, InterfaceType((short) 2)]
    public interface IVideoCompressors
    {
        /// <summary>
        /// The two property page members below take the same short type this lookup returns as
        /// their index.
        /// </summary>
        [DispId(2), PreserveSig]
        short FindVideoCompressor([MarshalAs(UnmanagedType.BStr)] string strName);
        [return: MarshalAs(UnmanagedType.BStr)]
        [PreserveSig, DispId(3)]
        string FindVideoCompressorName(short index);
        [PreserveSig, DispId(4)]
        bool ShowPropertyPage(short iIndex);
        [DispId(5), PreserveSig]
        bool HasPropertyPage(short iIndex);
    }

    /// <summary>
    /// A format's width and height come from separate dispatch calls. Reading the size of the
    /// format at index 3 takes FindVideoFormatWidth(3) and FindVideoFormatHeight(3), two trips
    /// through IDispatch::Invoke.
    /// </summary>
    [Guid("DD55C4EB-00E7-46AD-8137-E5A3EFA206E8"), InterfaceType((short) 2), TypeLibType((short) 0x1000), ComImport]
    public interface IVideoFormats : IEnumerable
    {
        [PreserveSig, DispId(2)]
        short FindVideoFormat([MarshalAs(UnmanagedType.BStr)] string strVideoFormat);
        [DispId(3), PreserveSig]
        int FindVideoFormatHeight(short index);
        [DispId(4), PreserveSig]
        int FindVideoFormatWidth(short index);
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(5), PreserveSig]
        string FindVideoFormatName(short index);
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [PreserveSig, DispId(-4), TypeLibFunc((short) 1)]
        IEnumerator GetEnumerator();
    }

    [Guid("A6E98D4D-D86D-47D2-9C88-9C9CDA17B09C"), InterfaceType((short) 2), TypeLibType((short) 0x1000), ComImport]
    public interface IVideoInputs : IEnumerable
    {
        /// <summary>
        /// The strVideoInput argument is marshaled as a BSTR allocated for the call and released
        /// when it returns, so the component sees a copy that lives only for the call.
        /// </summary>
        [PreserveSig, DispId(2)]
        short FindVideoInput([MarshalAs(UnmanagedType.BStr)] string strVideoInput);
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(3), PreserveSig]
        string FindVideoInputName(short index);
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [PreserveSig, TypeLibFunc((short) 1), DispId(-4)]
        IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Each profile is described by two strings, a name and a description, which are fetched by
    /// index with separate calls.
    /// </summary>
    [Guid("5B0BD413-EBC9-4B48-9F99-414B25C867CE"), InterfaceType((short) 2), TypeLibType((short) 0x1000), ComImport]
    public interface IWMVProfiles : IEnumerable
    {
        [DispId(2), PreserveSig]
        short FindWMVProfile([MarshalAs(UnmanagedType.BStr)] string strProfile);
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(3), PreserveSig]
        string FindWMVProfileDesc(short index);
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(4), PreserveSig]
        string FindWMVProfileName(short index);
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc((short) 1), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Coclass interfaces: each carries the GUID of the interface it extends and names the class
    /// that creating it with new makes.
    /// </summary>
    [ComImport, Guid("5C67BD7A-E0FA-41EF-8A03-F04DE42B9705"), CoClass(typeof(TVChannelsClass))]
    public interface TVChannels : ITVChannels
    {
    }

    /// <summary>
    /// Because of CoClass, new VideoCompressor() compiles to creating VideoCompressorClass and
    /// returns it typed as this interface. The Guid here repeats IVideoCompressor's IID, not the
    /// class CLSID.
    /// </summary>
    [ComImport, Guid("23A87658-4229-4F90-8E1A-05EBB407B71B"), CoClass(typeof(VideoCompressorClass))]
    public interface VideoCompressor : IVideoCompressor
    {
    }

    [ComImport, Guid("19534C76-9593-4369-B2EF-7163D0AC5553"), CoClass(typeof(VideoCompressorsClass))]
    public interface VideoCompressors : IVideoCompressors
    {
    }

    [ComImport, Guid("A6E98D4D-D86D-47D2-9C88-9C9CDA17B09C"), CoClass(typeof(VideoInputsClass))]
    public interface VideoInputs : IVideoInputs
    {
    }

    [ComImport, Guid("DD55C4EB-00E7-46AD-8137-E5A3EFA206E8"), CoClass(typeof(VideoFormatsClass))]
    public interface VideoFormats : IVideoFormats
    {
    }

    [ComImport, Guid("5B0BD413-EBC9-4B48-9F99-414B25C867CE"), CoClass(typeof(WMVProfilesClass))]
    public interface WMVProfiles : IWMVProfiles
    {
    }

    /// <summary>
    /// ComImport with ClassInterfaceType.None means the runtime builds no class interface. The Guid
    /// is the CLSID used to create the object when new runs, and FCanCreate marks the class as
    /// creatable. The extern members have no managed body: calls are forwarded to the COM object
    /// through ITVChannels, so their DispIds must stay the same as on that interface.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("746654CA-9736-47D2-BC77-1A8447AA57D6"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class TVChannelsClass : ITVChannels, TVChannels, IEnumerable
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(3), PreserveSig]
        public extern virtual string FindChannelNo(short index);
        [DispId(4), PreserveSig]
        public extern virtual int FindChannelSignal(short index);
        /// <summary>
        /// Declared again with the same marshaler, so foreach over a TVChannelsClass reference
        /// takes the same enumerator path as foreach over the interface.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4), TypeLibFunc((short) 1), PreserveSig]
        public extern virtual IEnumerator GetEnumerator();
        [DispId(2), PreserveSig]
        public extern virtual short FindChannel([MarshalAs(UnmanagedType.BStr)] string strTVChannel);
    }

    /// <summary>
    /// ComSourceInterfaces lists the event interface as a null-separated string ending in a double
    /// null. The runtime uses it to connect the six events below to the control. The flags add
    /// FControl and FLicensed to FCanCreate, marking this as a licensed control, so creating it may
    /// depend on the component's license being available.
    /// </summary>
    [ComImport, ComSourceInterfaces("VIDEOCAPLib._DVideoCapEvents\0\0"), ClassInterface(ClassInterfaceType.None), Guid("77787F1F-5E58-46A1-B8E0-436101496A91"), TypeLibType(TypeLibTypeFlags.FControl | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FCanCreate)]
    public class VideoCapClass : _DVideoCap, VideoCap, _DVideoCapEvents_Event
    {
        /// <summary>
        /// These events have no managed body. Attaching and detaching handlers goes through
        /// _DVideoCapEvents_Event, which the runtime connects to the control's event source.
        /// </summary>
        public virtual extern event _DVideoCapEvents_ClickEventHandler Click;
        public virtual extern event _DVideoCapEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event _DVideoCapEvents_DblClickEventHandler DblClick;
        public virtual extern event _DVideoCapEvents_CapturingEventHandler Capturing;
        public virtual extern event _DVideoCapEvents_SampleBufferEventHandler SampleBuffer;
        public virtual extern event _DVideoCapEvents_DeviceChangeEventHandler DeviceChange;
        /// <summary>
        /// Returns a short, unlike SnapShot and the property page members, which return bool. The
        /// control's DispIds run from 0x40 to 0x63, plus 100 and the standard about box.
        /// </summary>
        [PreserveSig, DispId(0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short Start();
        /// <summary>
        /// DispId -552 is the standard DISPID_ABOUTBOX, which containers call to show the control's
        /// About dialog.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-552), PreserveSig]
        public virtual extern void AboutBox();
        [DispId(0x52), PreserveSig]
        public virtual extern void ShowFullScreen(bool bFullScreen);
        /// <summary>
        /// The picture comes back as an OLE StdPicture interface, not a System.Drawing image.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x4d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern stdole.StdPicture SnapShot2Picture();
        /// <summary>
        /// iJPEGQuality is a 16-bit value passed through unchanged, and the file name travels as a
        /// BSTR like SnapShot's.
        /// </summary>
        [DispId(0x49), PreserveSig]
        public virtual extern bool SnapShotJPEG([MarshalAs(UnmanagedType.BStr)] string strFileName, short iJPEGQuality);
        [PreserveSig, DispId(0x44)]
        public virtual extern bool ScanTVChannels();
        [DispId(0x55), PreserveSig]
        public virtual extern bool StartIPCamera([MarshalAs(UnmanagedType.BStr)] string strURL);
        [DispId(0x56), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StopIPCamera();
        [DispId(0x45), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern bool ShowAudioCapturePropertyPage();
        [PreserveSig, DispId(0x57), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ShowImage(short iIndex, bool bShow);
        /// <summary>
        /// The HBITMAP handle is returned as a 32-bit int. To use it with GDI calls or
        /// Image.FromHbitmap, it must first be wrapped in an IntPtr.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x4c)]
        public virtual extern int SnapShot2HBITMAP();
        [PreserveSig, DispId(0x4a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Pause();
        /// <summary>
        /// clrColor is an OLE_COLOR passed as a 32-bit unsigned value whose low three bytes hold
        /// red, green and blue, with red lowest. Pure red is 0x000000FF and pure blue 0x00FF0000.
        /// ColorTranslator.ToOle gives this layout as an int, which needs a cast to uint.
        /// </summary>
        [DispId(0x58), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern void TextColor(short iIndex, [ComAliasName("stdole.OLE_COLOR"), MarshalAs(UnmanagedType.U4)] uint clrColor);
        [DispId(0x4b), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Resume();
        /// <summary>
        /// clrTranColor uses the same OLE_COLOR layout as TextColor. iX and iY are shorts, so
        /// coordinates above 32767 cannot be expressed.
        /// </summary>
        [PreserveSig, DispId(0x59), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DrawImage(short iIndex, short iX, short iY, [MarshalAs(UnmanagedType.BStr)] string strImagePath, [ComAliasName("stdole.OLE_COLOR"), MarshalAs(UnmanagedType.U4)] uint clrTranColor, short iAlphaValue);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5a)]
        public virtual extern void TextFontName(short iIndex, [MarshalAs(UnmanagedType.BStr)] string strFontName);
        [DispId(0x60), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern void SetOutlineTextBackColor(short iIndex, [MarshalAs(UnmanagedType.U4), ComAliasName("stdole.OLE_COLOR")] uint clrBack);
        /// <summary>
        /// 100 is the only DispId written in decimal. It equals 0x64, the number after
        /// SetTextureBrushImage's 0x63.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        public virtual extern void InvertColor(bool bInvert);
        [DispId(0x53), PreserveSig]
        public virtual extern void RegisterMsg();
        [PreserveSig, DispId(0x61), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetOutlineTextBorderColor(short iIndex, [ComAliasName("stdole.OLE_COLOR"), MarshalAs(UnmanagedType.U4)] uint clrBorder);
        [PreserveSig, DispId(0x54), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UnRegisterMsg();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x5b)]
        public virtual extern void TextFontSize(short iIndex, short iFontSize);
        [DispId(0x5c), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ShowText(short iIndex, bool bShow);
        /// <summary>
        /// Both colour arguments use the OLE_COLOR layout described at TextColor, and the method
        /// returns a short where the other overlay setters return nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x62)]
        public virtual extern short SetHashBrushValue(short iIndex, short iHatchStyle, [MarshalAs(UnmanagedType.U4), ComAliasName("stdole.OLE_COLOR")] uint clrForeColor, [MarshalAs(UnmanagedType.U4), ComAliasName("stdole.OLE_COLOR")] uint clrBackColor);
        [DispId(0x5d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern void DrawText(short iIndex, short iX, short iY, [MarshalAs(UnmanagedType.BStr)] string strText);
        [DispId(0x5e), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void TextFontStyle(short iIndex, short iFontStyle);
        [DispId(0x63), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetTextureBrushImage(short iIndex, [MarshalAs(UnmanagedType.BStr)] string strImage);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5f)]
        public virtual extern void TextStyle(short iIndex, short iTextStyle);
        [PreserveSig, DispId(0x43)]
        public virtual extern bool ShowVideoCapturePropertyPage();
        [DispId(0x46), PreserveSig]
        public virtual extern bool ShowVideoFormatPropertyPage();
        [DispId(0x47), PreserveSig]
        public virtual extern bool ShowCrossbarPropertyPage();
        /// <summary>
        /// iDateFormat is a short code whose meaning is defined by the control, not by this
        /// declaration.
        /// </summary>
        [DispId(0x48), PreserveSig]
        public virtual extern void DrawTime(short iX, short iY, short iDateFormat);
        /// <summary>
        /// RefreshVideoDevice returns nothing while RefreshAudioInputPin below returns bool, so
        /// only the audio call lets the caller see a result.
        /// </summary>
        [DispId(0x51), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RefreshVideoDevice(short iVideoDeviceIndex);
        [PreserveSig, DispId(0x50), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool RefreshAudioInputPin(short iAudioDeviceIndex);
        /// <summary>
        /// Both dimensions are shorts, so sizes above 32767 need to be clamped before the cast.
        /// </summary>
        [PreserveSig, DispId(0x4e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ResizeControl(short iwidth, short iheight);
        [DispId(0x4f), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Rotate(short iValue);
        [DispId(0x41), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern void Stop();
        /// <summary>
        /// The bool result is the control's own report; SnapShotJPEG is the variant that adds a
        /// quality argument.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x42)]
        public virtual extern bool SnapShot([MarshalAs(UnmanagedType.BStr)] string strFileName);
    }

    /// <summary>
    /// Creatable on its own through its CLSID as well as through new VideoCompressor(). It forwards
    /// the single ShowPropertyPage member of IVideoCompressor.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("2D4001B8-FF82-40BC-9D44-6FE62719D870"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class VideoCompressorClass : IVideoCompressor, VideoCompressor
    {
        [PreserveSig, DispId(2)]
        public extern virtual bool ShowPropertyPage();
    }

    /// <summary>
    /// The four extern members are listed in a different order from IVideoCompressors. This is
    /// harmless here, because each call is matched by DispId through IDispatch rather than by
    /// vtable slot.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("36EFD2AC-43C5-497A-959D-24E1C1B42D10")]
    public class VideoCompressorsClass : IVideoCompressors, VideoCompressors
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [PreserveSig, DispId(3)]
        public extern virtual string FindVideoCompressorName(short index);
        [PreserveSig, DispId(5)]
        public extern virtual bool HasPropertyPage(short iIndex);
        [PreserveSig, DispId(4)]
        public extern virtual bool ShowPropertyPage(short iIndex);
        [PreserveSig, DispId(2)]
        public extern virtual short FindVideoCompressor([MarshalAs(UnmanagedType.BStr)] string strName);
    }
}
