/*
 * Wraps a native COM object whose extern methods are dispatched by DispId and raises a
 * HotSyncStatus event. The methods manage a list of HotSync users, install or copy files, and
 * fetch tables. The class has no managed method bodies or fields, so all state lives in the COM
 * instance. Calls that build on one another, such as first/next enumeration and commit or abandon,
 * must therefore go to the same object.
 */
namespace SFrmAXLib70
{
    /// <summary>
    /// ComImport means the runtime creates the native object from the Guid below.
    /// ComSourceInterfaces names the event interface as a null-separated, double-null-terminated
    /// string, which tells the runtime which outgoing interface to connect when a handler is added.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((short) 34)]
    [System.Runtime.InteropServices.Guid("B61B9E6D-53C5-4F5B-988B-A542E59FF33F")]
    [System.Runtime.InteropServices.ComSourceInterfaces("SFrmAXLib70._DSFrmAXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface((short) 0)]
    [System.Reflection.DefaultMember("_Enabled")]
    [System.Runtime.InteropServices.ComImport]
    public class SFrmAX70Class : _DSFrmAX, SFrmAX70, _DSFrmAXEvents_Event
    {
        /// <summary>
        /// The int result is returned as is rather than raised as an exception, so callers must
        /// check it. The file name is marshalled as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int InstallPrcFileToPalmPilot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Filename, int HotSyncUserId);

        /// <summary>
        /// Results come back only through the four ref arguments, which the component overwrites
        /// with the user's id, name, sub-directory and fInstalled value. C# requires each of these
        /// variables to be assigned before the call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int HsGetFirstUser(ref int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncUserName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncSubDir, ref int fInstalled);

        /// <summary>
        /// It has no position argument of its own, so where it continues from is held in the object
        /// or read from the ref id. Calls must therefore reuse the instance that ran
        /// HsGetFirstUser.
        /// </summary>
        [System.Runtime.InteropServices.DispId(9)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int HsGetNextUser(ref int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncUserName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncSubDir, ref int fInstalled);

        /// <summary>
        /// Looks up a single user by id.
        /// </summary>
        [System.Runtime.InteropServices.DispId(10)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int HsFindUserById(int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncUserName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncSubDir, ref int fInstalled);

        /// <summary>
        /// The order differs from the lookup methods: the name is the input and comes first, while
        /// the id and sub-directory are written back through ref.
        /// </summary>
        [System.Runtime.InteropServices.DispId(11)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int HsAddUser([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string HotSyncUserName, ref int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncSubDir);

        [System.Runtime.InteropServices.DispId(12)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int HsDeleteUser(int HotSyncUserId);

        [System.Runtime.InteropServices.DispId(13)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int HsRenameUser(int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NewUserName);

        /// <summary>
        /// It takes no arguments, so the state it acts on, left by earlier add, delete or rename
        /// calls, is held in the COM instance.
        /// </summary>
        [System.Runtime.InteropServices.DispId(14)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int HsCommitChanges();

        [System.Runtime.InteropServices.DispId(15)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int HsAbandonChanges();

        /// <summary>
        /// It returns void, so unlike the user methods no status value reaches the caller. The
        /// version numbers travel as two bytes, each limited to 0–255.
        /// </summary>
        [System.Runtime.InteropServices.DispId(16)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void CopyAppToPalmPilot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszFilename, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszCreatorID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszSDDI_DllName, int dwCreateFlag, byte byVersionMajor, byte byVersionMinor);

        /// <summary>
        /// It has the same six parameters in the same order as CopyAppToPalmPilot. The component
        /// tells the two apart only by DispId, 16 versus 17.
        /// </summary>
        [System.Runtime.InteropServices.DispId(17)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void CopyTableToPalmPilot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszFilename, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszCreatorID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszSDDI_DllName, int dwCreateFlag, byte byVersionMajor, byte byVersionMinor);

        [System.Runtime.InteropServices.DispId(18)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetTableFromPalmPilot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszFilename, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszCreatorID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszSDDI_DllName, int dwCreateFlag, byte byVersionMajor, byte byVersionMinor);

        /// <summary>
        /// -552 is the standard dispatch id reserved for a control's About box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-552)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();

        /// <summary>
        /// Adding or removing a handler is forwarded through _DSFrmAXEvents_Event to the event
        /// interface named in ComSourceInterfaces. Handlers receive the two ints of
        /// _DSFrmAXEvents.HotSyncStatus.
        /// </summary>
        public virtual extern event _DSFrmAXEvents_HotSyncStatusEventHandler HotSyncStatus;
    }
}
