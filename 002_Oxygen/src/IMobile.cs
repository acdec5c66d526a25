/*
 * Declares the phone manager's dispatch-only COM interface. It has commands to open, check and
 * close the modem connection, to send plain, flash, news-flash, concatenated, ringtone and logo
 * messages, to read and delete stored messages, and to manage the phone's folders, files and
 * logos. Because the interface is IDispatch-based, each call is resolved through its DispId rather
 * than its place in the declaration. Members can therefore be reordered, but their DispIds must
 * stay as they are. Mobile joins this interface with the event interface, so one reference can
 * both issue commands and take handlers.
 */
namespace Oxygen
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// MobileClass's interface: every member is called by its DispId, as on the class. The
    /// interface's own IID is not in the given code.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMobile
    {
        /// <summary>
        /// The DispIds are neither contiguous nor in declaration order. The dispatch call carries
        /// the number written on each member, not its position.
        /// </summary>
        [DispId(49)]
        bool Open();

        [DispId(50)]
        void Close();

        [DispId(51)]
        bool ReadSMSMessage([In()] int Index);

        [DispId(52)]
        bool DeleteSMSMessage([In()] int Index);

        [DispId(54)]
        bool CheckConnection();

        /// <summary>
        /// Every string parameter is marshaled as a BSTR, and every input is marked In, so nothing
        /// is copied back into the caller's arguments.
        /// </summary>
        [DispId(2)]
        bool SendSMSMessage([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string Text, [In()] int Validity, [In()] bool NeedReport, [In()] bool IsUnicode, [In()] [MarshalAs(UnmanagedType.BStr)] string PictureName);

        [DispId(7)]
        bool SendCLILogo([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] int Validity, [In()] bool NeedReport, [In()] [MarshalAs(UnmanagedType.BStr)] string PictName);

        [DispId(24)]
        bool SendFlashMessage([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string Text, [In()] int Validity, [In()] bool NeedReport);

        /// <summary>
        /// OpenAsync returns void, so this call gives the caller no success flag, unlike Open.
        /// </summary>
        [DispId(3)]
        void OpenAsync();

        /// <summary>
        /// The result comes back as a BSTR, which the marshaler turns into a managed string.
        /// </summary>
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDefaultSMSCenterNumber();

        [DispId(6)]
        int GetCallsCount();

        [DispId(28)]
        bool GetCall([In()] int Index);

        [DispId(33)]
        int CheckRTTTL([In()] [MarshalAs(UnmanagedType.BStr)] string sRTTTL);

        [DispId(34)]
        bool SendRingtone([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string RTTTL, [In()] int Validity, [In()] bool NeedReport);

        [DispId(35)]
        bool SaveRingtone([In()] [MarshalAs(UnmanagedType.BStr)] string RTTTL, [In()] int Destination);

        /// <summary>
        /// The operator-logo methods name a network by its MCC and MNC. Send, Save and Reset all
        /// take these as two separate ints in that order.
        /// </summary>
        [DispId(36)]
        bool SendOperatorLogo([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] int MCC, [In()] int MNC, [In()] int Validity, [In()] bool NeedReport, [In()] [MarshalAs(UnmanagedType.BStr)] string PictureName);

        [DispId(37)]
        bool SaveOperatorLogo([In()] int MCC, [In()] int MNC, [In()] [MarshalAs(UnmanagedType.BStr)] string PictureName);

        [DispId(38)]
        bool SaveStartupLogo([In()] [MarshalAs(UnmanagedType.BStr)] string PictureName);

        [DispId(39)]
        bool ResetOperatorLogo([In()] int MCC, [In()] int MNC);

        [DispId(40)]
        bool ResetStartupLogo();

        [DispId(43)]
        bool SendNewsFlashMessage([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string Text, [In()] int Validity, [In()] bool NeedReport, [In()] bool IsUnicode);

        /// <summary>
        /// This method takes the same parameters as SendNewsFlashMessage, but it sits at DispId 86,
        /// away from the neighbouring numbers.
        /// </summary>
        [DispId(86)]
        bool SendConcatenatedSMSMessage([In()] [MarshalAs(UnmanagedType.BStr)] string PhoneNumber, [In()] [MarshalAs(UnmanagedType.BStr)] string Text, [In()] int Validity, [In()] bool NeedReport, [In()] bool IsUnicode);

        [DispId(44)]
        bool GetObjectParameters([In()] int ObjectCode);

        /// <summary>
        /// CreateFolder returns an int, which sets it apart from the bool-returning folder and file
        /// methods around it. Folders and files are identified by int codes throughout.
        /// </summary>
        [DispId(45)]
        int CreateFolder([In()] int ParentFolderCode, [In()] [MarshalAs(UnmanagedType.BStr)] string NewFolderName);

        [DispId(46)]
        bool DeleteObject([In()] int ObjectCode);

        [DispId(47)]
        bool UploadFile([In()] int FolderCode, [In()] [MarshalAs(UnmanagedType.BStr)] string FilePath, [In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(87)]
        bool DownloadFile([In()] int FileCode, [In()] [MarshalAs(UnmanagedType.BStr)] string FilePath);

        [DispId(48)]
        int GetFreeMemory();

        /// <summary>
        /// The color setters take an int FileCode, like DeleteObject and DownloadFile do. The
        /// monochrome logo methods take a picture name instead.
        /// </summary>
        [DispId(53)]
        bool SetColorOperatorLogo([In()] int MCC, [In()] int MNC, [In()] int FileCode);

        [DispId(55)]
        bool SetColorWallpaper([In()] int FileCode);

        [DispId(56)]
        bool SetColorStartupLogo([In()] int FileCode);

        [DispId(57)]
        bool ResetColorOperatorLogo([In()] int MCC, [In()] int MNC);

        [DispId(58)]
        bool ResetColorWallpaper();

        [DispId(59)]
        bool ResetColorStartupLogo();
    }

    /// <summary>
    /// The coclass interface: IMobile with IMobileEvents' events, made by MobileClass.
    /// </summary>
    public interface Mobile : IMobile, IMobileEvents_Event
    {
    }
}
