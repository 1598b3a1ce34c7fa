/*
 * Declares the dispatch interface that SFrmAX70Class implements, listing the same operations with
 * the same DispIds, so calls made through it reach the native object by id rather than by name.
 * The int-returning user methods hand back a status and pass data out through ref parameters,
 * while the copy and table methods return nothing. The ids here and in the class must agree, or a
 * call lands on a different native method.
 */
namespace SFrmAXLib70
{
    /// <summary>
    /// InterfaceType 2 marks this as a pure dispatch interface, so every call goes through
    /// IDispatch using each member's DispId. Member order in the interface therefore does not
    /// affect which native method runs.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((short) 4112)]
    [System.Runtime.InteropServices.InterfaceType((short) 2)]
    [System.Runtime.InteropServices.Guid("FAB6D160-2767-4992-A294-D3565810F7DA")]
    [System.Reflection.DefaultMember("_Enabled")]
    [System.Runtime.InteropServices.ComImport]
    public interface _DSFrmAX
    {
        /// <summary>
        /// This matches DispId 7 in SFrmAX70Class. The int return is passed back unconverted, so a
        /// caller has to test it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int InstallPrcFileToPalmPilot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Filename, int HotSyncUserId);
        /// <summary>
        /// Every argument is ref and receives the first user's id, name, sub-directory and
        /// fInstalled value, while the return value carries only a status.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int HsGetFirstUser(ref int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncUserName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncSubDir, ref int fInstalled);
        /// <summary>
        /// It has the same signature as HsGetFirstUser. The two differ only by DispId, 8 versus 9,
        /// which is how the component chooses between them.
        /// </summary>
        [System.Runtime.InteropServices.DispId(9), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int HsGetNextUser(ref int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncUserName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncSubDir, ref int fInstalled);
        /// <summary>
        /// Here the id is passed by value as the key, and only the name, sub-directory and
        /// fInstalled value come back through ref.
        /// </summary>
        [System.Runtime.InteropServices.DispId(10), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int HsFindUserById(int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncUserName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncSubDir, ref int fInstalled);
        /// <summary>
        /// The id is ref here, so the component writes it back along with the sub-directory.
        /// </summary>
        [System.Runtime.InteropServices.DispId(11), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int HsAddUser([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string HotSyncUserName, ref int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string HotSyncSubDir);
        [System.Runtime.InteropServices.DispId(12), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int HsDeleteUser(int HotSyncUserId);
        [System.Runtime.InteropServices.DispId(13), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int HsRenameUser(int HotSyncUserId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NewUserName);
        /// <summary>
        /// It takes no arguments, so it depends on state built by earlier calls on the same
        /// instance. HsAbandonChanges at id 15 has the same shape.
        /// </summary>
        [System.Runtime.InteropServices.DispId(14), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int HsCommitChanges();
        [System.Runtime.InteropServices.DispId(15), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int HsAbandonChanges();
        /// <summary>
        /// 0x10 is 16, the same id the class gives CopyAppToPalmPilot in decimal. The next two ids,
        /// 0x11 and 0x12, are 17 and 18, continuing the sequence after HsAbandonChanges at 15.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x10), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CopyAppToPalmPilot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszFilename, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszCreatorID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszSDDI_DllName, int dwCreateFlag, byte byVersionMajor, byte byVersionMinor);
        [System.Runtime.InteropServices.DispId(0x11), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CopyTableToPalmPilot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszFilename, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszCreatorID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszSDDI_DllName, int dwCreateFlag, byte byVersionMajor, byte byVersionMinor);
        [System.Runtime.InteropServices.DispId(0x12), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetTableFromPalmPilot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszFilename, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszCreatorID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pszSDDI_DllName, int dwCreateFlag, byte byVersionMajor, byte byVersionMinor);
        /// <summary>
        /// It uses -552, the standard dispatch id for an About box, rather than the 7 to 18 range.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-552), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();
    }
}
