/*
 * Declares the dual COM interface that controlClass implements, so callers can bind through the
 * vtable or through IDispatch by DispId. FNonExtensible marks the interface as having no members
 * beyond these six.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace playerLib
{
    /// <summary>
    /// Dispatch IDs must match the native type library, because calls are routed by these numbers.
    /// </summary>
    [ComImport, Guid("E5EA07AA-A22A-42A4-BD9E-3D6353D33BE9"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface Icontrol
    {
        /// <summary>
        /// In a ComImport interface, declaration order fixes the vtable slots, so members must keep
        /// this order and new ones go at the end.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void setHWND([In] int videoHWND);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void playMovie([MarshalAs(UnmanagedType.BStr), In] string fileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void setHWND2([In] int videoHWND, [In] int appHWND);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        void closeMovie();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void resizeScreen();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void toggleEvents();
    }
}
