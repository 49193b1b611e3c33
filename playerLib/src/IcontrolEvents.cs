/*
 * Declares a dispatch-only COM event interface with four events, plus one delegate type per event
 * whose parameters match that event, so managed handlers can be typed to each event.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace playerLib
{
    /// <summary>
    /// ComVisible(false) keeps these delegate types out of what the assembly exposes to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IcontrolEvents_playingEventHandler(int position, int duration);

    [ComVisible(false)]
    public delegate void _IcontrolEvents_FailedEventHandler();

    [ComVisible(false)]
    public delegate void _IcontrolEvents_refreshEventHandler();

    [ComVisible(false)]
    public delegate void _IcontrolEvents_updateStatusEventHandler(int status);

    /// <summary>
    /// Callers reach these members through IDispatch by dispatch ID, so each DispId must stay
    /// unchanged.
    /// </summary>
    [ComImport, Guid("1AE2736C-DDC4-4E6F-8B5E-F4957C8F2777"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IcontrolEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void playing([In] int position, [In] int duration);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void Failed();

        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void refresh();

        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        void updateStatus([In] int status);
    }
}
