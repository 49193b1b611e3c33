/*
 * Wraps a native COM object for managed callers: the methods pass window handles, a file name and
 * playback commands to it, and the events bring its notifications back. ComSourceInterfaces names
 * _IcontrolEvents as the source interface, so adding a handler to one of the events here connects
 * it to the _IcontrolEvents method of the same name.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace playerLib
{
    /// <summary>
    /// The extern members have no managed body; each call goes to the native object through the
    /// DispId shown.
    /// </summary>
    [ComImport, ComSourceInterfaces("playerLib._IcontrolEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("33BADE95-73B3-405D-8F98-1BCFD1492E54"), ClassInterface(ClassInterfaceType.None)]
    public class controlClass : Icontrol, control, _IcontrolEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        public virtual extern void setHWND([In] int videoHWND);

        /// <summary>
        /// The file name is marshaled as a BSTR, the string type the COM object receives.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        public virtual extern void playMovie([In, MarshalAs(UnmanagedType.BStr)] string fileName);

        /// <summary>
        /// Both window handles cross the boundary as 32-bit ints, the same type setHWND uses.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void setHWND2([In] int videoHWND, [In] int appHWND);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void closeMovie();

        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void resizeScreen();

        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void toggleEvents();

        /// <summary>
        /// Handlers receive the position and duration that the native side passes to
        /// _IcontrolEvents.playing, DispId 1.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event _IcontrolEvents_playingEventHandler playing;

        /// <summary>
        /// Failed, refresh and updateStatus take DispIds 2, 3 and 4 of _IcontrolEvents in the same
        /// way.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event _IcontrolEvents_FailedEventHandler Failed;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event _IcontrolEvents_refreshEventHandler refresh;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event _IcontrolEvents_updateStatusEventHandler updateStatus;
    }
}
