using System.Runtime.InteropServices;
namespace playerLib
{
    /// <summary>
    /// The events of _IcontrolEvents as .NET events; the event provider connects them to the player.
    /// </summary>
    [ComImport, Guid("1AE2736C-DDC4-4E6F-8B5E-F4957C8F2777"), ComEventInterface(typeof(_IcontrolEvents), typeof(_IcontrolEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _IcontrolEvents_Event
    {
        event _IcontrolEvents_playingEventHandler playing;
        event _IcontrolEvents_FailedEventHandler Failed;
        event _IcontrolEvents_refreshEventHandler refresh;
        event _IcontrolEvents_updateStatusEventHandler updateStatus;
    }
}
