using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace playerLib
{
    /// <summary>
    /// The coclass interface: Icontrol's methods with the player's events; New control() creates a controlClass.
    /// </summary>
    [ComImport, Guid("E5EA07AA-A22A-42A4-BD9E-3D6353D33BE9"), CoClass(typeof(controlClass))]
    public interface control : Icontrol, _IcontrolEvents_Event
    {
    }

    /// <summary>
    /// The events of _IcontrolEvents as .NET events; the event provider connects them to the player.
    /// </summary>
    [ComImport, Guid("1AE2736C-DDC4-4E6F-8B5E-F4957C8F2777"), ComEventInterface(typeof(_IcontrolEvents), typeof(_IcontrolEvents_EventProvider)), TypeLibType((short)16), ComVisible(false)]
    public interface _IcontrolEvents_Event
    {
        event _IcontrolEvents_playingEventHandler playing;
        event _IcontrolEvents_FailedEventHandler Failed;
        event _IcontrolEvents_refreshEventHandler refresh;
        event _IcontrolEvents_updateStatusEventHandler updateStatus;
    }

    internal sealed partial class _IcontrolEvents_EventProvider
    {
        event _IcontrolEvents_playingEventHandler _IcontrolEvents_Event.playing
        {
            add { add_playing(value); }
            remove { remove_playing(value); }
        }

        event _IcontrolEvents_FailedEventHandler _IcontrolEvents_Event.Failed
        {
            add { add_Failed(value); }
            remove { remove_Failed(value); }
        }

        event _IcontrolEvents_refreshEventHandler _IcontrolEvents_Event.refresh
        {
            add { add_refresh(value); }
            remove { remove_refresh(value); }
        }

        event _IcontrolEvents_updateStatusEventHandler _IcontrolEvents_Event.updateStatus
        {
            add { add_updateStatus(value); }
            remove { remove_updateStatus(value); }
        }

        /// <summary>
        /// Unadvises every sink and releases the connection point; Dispose calls it.
        /// </summary>
#pragma warning disable CS0465
        public void Finalize()
#pragma warning restore CS0465
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    return;
                }
                if (m_aEventSinkHelpers != null)
                {
                    foreach (_IcontrolEvents_SinkHelper helper in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                }
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }
}
