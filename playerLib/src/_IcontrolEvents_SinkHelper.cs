/*
 * Receives the four _IcontrolEvents calls and forwards each one to its matching delegate field, so
 * handlers are attached by assigning those fields. Each method checks its delegate for null first,
 * so an event with no handler is dropped without error. The constructor starts every delegate as
 * null and the cookie at zero.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace playerLib
{
    /// <summary>
    /// ClassInterfaceType.None means COM sees only the implemented _IcontrolEvents interface, with
    /// no automatic class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IcontrolEvents_SinkHelper : _IcontrolEvents
    {
        /// <summary>
        /// A multicast delegate assigned here runs each of its handlers in turn for every playing
        /// event.
        /// </summary>
        public _IcontrolEvents_playingEventHandler m_playingDelegate;

        public _IcontrolEvents_FailedEventHandler m_FailedDelegate;

        public _IcontrolEvents_refreshEventHandler m_refreshDelegate;

        public _IcontrolEvents_updateStatusEventHandler m_updateStatusDelegate;

        public int m_dwCookie;

        public void playing(int position, int duration)
        {
            if (m_playingDelegate != null)
            {
                m_playingDelegate(position, duration);
            }
        }

        public void Failed()
        {
            if (m_FailedDelegate != null)
            {
                m_FailedDelegate();
            }
        }

        public void refresh()
        {
            if (m_refreshDelegate != null)
            {
                m_refreshDelegate();
            }
        }

        public void updateStatus(int status)
        {
            if (m_updateStatusDelegate != null)
            {
                m_updateStatusDelegate(status);
            }
        }

        internal _IcontrolEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_playingDelegate = null;
            this.m_FailedDelegate = null;
            this.m_refreshDelegate = null;
            this.m_updateStatusDelegate = null;
        }
    }
}
