/*
 * Exposes a COM component to managed code as MobileClass, whose methods have no managed bodies:
 * each extern InternalCall method is routed by the runtime to the COM object registered under the
 * class Guid. Callers pass plain strings, ints and bools, and every parameter is marked In, so
 * nothing flows back through arguments; results come back only as return values. Events are
 * surfaced through the IMobileEvents source interface named in ComSourceInterfaces.
 * ClassInterfaceType.None (the 0 cast) means no class interface is generated, so COM clients reach
 * the object only through the interfaces it implements.
 */
namespace Oxygen {
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ComImport()]
    [ClassInterface(((short)(0)))]
    [ComSourceInterfaces("Oxygen.IMobileEvents\0\0")]
    [TypeLibType(((short)(38)))]
    [Guid("44A998D8-2B97-450E-841E-F88E6900E167")]
    public partial class MobileClass : IMobile, Mobile, IMobileEvents_Event {

        /// <summary>
        /// Each DispId must match the identifier the component assigns to that member; they follow
        /// no declaration order (Open is 49, Close 50, SendSMSMessage 2), so changing one points
        /// the declaration at a different identifier.
        /// </summary>
        [DispId(49)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Open();

        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Close();

        /// <summary>
        /// ReadSMSMessage takes only an Index and returns a bool, so no message content comes back
        /// through this call's return value or arguments.
        /// </summary>
        [DispId(51)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool ReadSMSMessage([In()] int Index);

        /// <summary>
        /// No managed check guards Index here or in ReadSMSMessage; any range rule is applied
        /// inside the component.
        /// </summary>
        [DispId(52)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool DeleteSMSMessage([In()] int Index);

        [DispId(54)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool CheckConnection();

        /// <summary>
        /// Each of the three string arguments is marshaled as a BSTR; a null reference becomes a
        /// null BSTR rather than an empty string.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SendSMSMessage([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string Text, [In()] int Validity, [In()] bool NeedReport, [In()] bool IsUnicode, [In()] [MarshalAs(UnmanagedType.BStr)] string PictureName);

        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SendCLILogo([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] int Validity, [In()] bool NeedReport, [In()] [MarshalAs(UnmanagedType.BStr)] string PictName);

        [DispId(24)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SendFlashMessage([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string Text, [In()] int Validity, [In()] bool NeedReport);

        /// <summary>
        /// Unlike Open, which returns a bool, OpenAsync returns void, so its result cannot reach
        /// the caller through a return value.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OpenAsync();

        /// <summary>
        /// The marshaler converts the returned BSTR into a managed string and frees the native
        /// BSTR.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDefaultSMSCenterNumber();

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetCallsCount();

        /// <summary>
        /// GetCall also returns only a bool for its Index; GetCallsCount gives the int count, and
        /// no managed code ties the two together or checks Index against that count.
        /// </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetCall([In()] int Index);

        /// <summary>
        /// CheckRTTTL returns an int rather than a bool, so its result must not be treated as a
        /// success flag.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int CheckRTTTL([In()] [MarshalAs(UnmanagedType.BStr)] string sRTTTL);

        [DispId(34)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SendRingtone([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string RTTTL, [In()] int Validity, [In()] bool NeedReport);

        [DispId(35)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SaveRingtone([In()] [MarshalAs(UnmanagedType.BStr)] string RTTTL, [In()] int Destination);

        /// <summary>
        /// MCC and MNC are passed as plain ints with no managed validation, both here and in the
        /// SaveOperatorLogo, ResetOperatorLogo and colour operator logo methods.
        /// </summary>
        [DispId(36)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SendOperatorLogo([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] int MCC, [In()] int MNC, [In()] int Validity, [In()] bool NeedReport, [In()] [MarshalAs(UnmanagedType.BStr)] string PictureName);

        [DispId(37)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SaveOperatorLogo([In()] int MCC, [In()] int MNC, [In()] [MarshalAs(UnmanagedType.BStr)] string PictureName);

        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SaveStartupLogo([In()] [MarshalAs(UnmanagedType.BStr)] string PictureName);

        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool ResetOperatorLogo([In()] int MCC, [In()] int MNC);

        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool ResetStartupLogo();

        [DispId(43)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SendNewsFlashMessage([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string Text, [In()] int Validity, [In()] bool NeedReport, [In()] bool IsUnicode);

        /// <summary>
        /// SendConcatenatedSMSMessage has the same five parameters as SendNewsFlashMessage; only
        /// the DispId (86 versus 43) selects which member the component runs.
        /// </summary>
        [DispId(86)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SendConcatenatedSMSMessage([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string Text, [In()] int Validity, [In()] bool NeedReport, [In()] bool IsUnicode);

        [DispId(44)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetObjectParameters([In()] int ObjectCode);

        /// <summary>
        /// CreateFolder returns an int, while DeleteObject, UploadFile, DownloadFile and the
        /// SetColor methods take int codes that managed code never checks.
        /// </summary>
        [DispId(45)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int CreateFolder([In()] int ParentFolderCode, [In()] [MarshalAs(UnmanagedType.BStr)] string NewFolderName);

        [DispId(46)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool DeleteObject([In()] int ObjectCode);

        [DispId(47)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool UploadFile([In()] int FolderCode, [In()] [MarshalAs(UnmanagedType.BStr)] string FilePath, [In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(87)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool DownloadFile([In()] int FileCode, [In()] [MarshalAs(UnmanagedType.BStr)] string FilePath);

        [DispId(48)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetFreeMemory();

        /// <summary>
        /// Each SetColor method takes a FileCode, while its Reset counterpart takes none, or only
        /// MCC and MNC for the operator logo.
        /// </summary>
        [DispId(53)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SetColorOperatorLogo([In()] int MCC, [In()] int MNC, [In()] int FileCode);

        [DispId(55)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SetColorWallpaper([In()] int FileCode);

        [DispId(56)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SetColorStartupLogo([In()] int FileCode);

        [DispId(57)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool ResetColorOperatorLogo([In()] int MCC, [In()] int MNC);

        [DispId(58)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool ResetColorWallpaper();

        [DispId(59)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool ResetColorStartupLogo();
    }
}
