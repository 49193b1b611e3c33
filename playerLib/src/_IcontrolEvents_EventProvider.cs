/*
 * Connects .NET handlers for the four _IcontrolEvents_Event events to a COM connection point on
 * the object passed to the constructor. Each add_ method finds the connection point through Init
 * the first time it is needed, Advises a new sink helper, stores the returned cookie and the
 * handler in that helper, and keeps the helper in a list. Each remove_ method finds the first
 * helper holding an equal delegate for its event, Unadvises that cookie, and releases the
 * connection point once the list is empty, so the next add goes through Init again. Finalize,
 * which Dispose calls, unadvises any remaining helpers and releases the connection point, and
 * every one of these methods locks on the instance.
 */
namespace playerLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    using System.Collections;
        
    /// <summary>
    /// Each subscription gets its own sink helper and its own Advise, so two handlers on one event
    /// mean two helpers and two cookies.
    /// </summary>
    internal sealed class _IcontrolEvents_EventProvider
        : _IcontrolEvents_Event, IDisposable
    { 
        /// <summary>
        /// Null until the first add and again after the last remove or Finalize; add methods treat
        /// null as not yet initialized.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint  m_ConnectionPoint;
        /// <summary>
        /// One helper per successful Advise, in subscription order; it is null whenever the
        /// connection point has been released.
        /// </summary>
        private ArrayList  m_aEventSinkHelpers;
        /// <summary>
        /// Set once in the constructor and reused by every Init, so the connection point can be
        /// found again after a release.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer  m_ConnectionPointContainer;
        
        private void Init()
        {
            // The GUID of the event interface identifies the connection point requested.
            // FindConnectionPoint fails if the control does not expose it.
            Guid  eventsGuid = typeof(_IcontrolEvents).GUID;
            // The out argument writes straight into the field, so if FindConnectionPoint throws,
            // the field stays null and the list is not replaced.
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out m_ConnectionPoint);
            // A fresh list is safe here because Init runs only when the connection point is null,
            // and every path that nulls it also nulls the list.
            m_aEventSinkHelpers = new ArrayList();
        }
        
        public void add_playing(_IcontrolEvents_playingEventHandler handler)
        {
            // The lock keeps the null check and Init from running twice and keeps the list
            // consistent with the cookies held by the connection point.
            lock (this)
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _IcontrolEvents_SinkHelper  helper = new _IcontrolEvents_SinkHelper();
                // If Advise throws, the helper is never added to the list, so no cookie is lost.
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                // Only this event's delegate field is set; the other fields stay null, which lets
                // the other remove_ methods skip this helper.
                helper.m_playingDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }
        
        public void remove_playing(_IcontrolEvents_playingEventHandler handler)
        {
            lock (this)
            {
                // A null list means nothing is subscribed, so the call does nothing, just as it
                // does for a handler that was never added.
                if ((this.m_aEventSinkHelpers != null))
                {
                    // The count is taken before the loop, and the loop breaks right after
                    // RemoveAt, so the shrunken list is never indexed with the old count.
                    int  count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        _IcontrolEvents_SinkHelper  helper = ((_IcontrolEvents_SinkHelper) this.m_aEventSinkHelpers[index]);
                        // Delegate Equals compares target and method, so an equal delegate
                        // instance also matches; only the first match is removed, and a handler
                        // added twice needs two removes.
                        if (((helper.m_playingDelegate != null) 
                                    && helper.m_playingDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The count is the size before removal. With two helpers, count is 2
                            // and the connection point is kept; a later remove sees 1, empties the
                            // list and falls through to the release.
                            if ((count > 1))
                            {
                                break;
                            }
                            // Releasing and nulling both fields returns the provider to its
                            // starting state.
                            Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same steps as add_playing, with the handler stored in the helper's Failed field.
        /// </summary>
        public void add_Failed(_IcontrolEvents_FailedEventHandler handler)
        {
            lock (this)
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _IcontrolEvents_SinkHelper  helper = new _IcontrolEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_FailedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }
        
        /// <summary>
        /// Same steps as remove_playing, matching helpers by their Failed field.
        /// </summary>
        public void remove_Failed(_IcontrolEvents_FailedEventHandler handler)
        {
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int  count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        _IcontrolEvents_SinkHelper  helper = ((_IcontrolEvents_SinkHelper) this.m_aEventSinkHelpers[index]);
                        if (((helper.m_FailedDelegate != null) 
                                    && helper.m_FailedDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }
    
        /// <summary>
        /// Same steps as add_playing, with the handler stored in the helper's refresh field.
        /// </summary>
        public void add_refresh(_IcontrolEvents_refreshEventHandler handler)
        {
            lock (this)
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _IcontrolEvents_SinkHelper  helper = new _IcontrolEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_refreshDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }
        
        /// <summary>
        /// Same steps as remove_playing, matching helpers by their refresh field.
        /// </summary>
        public void remove_refresh(_IcontrolEvents_refreshEventHandler handler)
        {
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int  count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        _IcontrolEvents_SinkHelper  helper = ((_IcontrolEvents_SinkHelper) this.m_aEventSinkHelpers[index]);
                        if (((helper.m_refreshDelegate != null) 
                                    && helper.m_refreshDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }
    
        /// <summary>
        /// Same steps as add_playing, with the handler stored in the helper's updateStatus field.
        /// </summary>
        public void add_updateStatus(_IcontrolEvents_updateStatusEventHandler handler)
        {
            lock (this)
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _IcontrolEvents_SinkHelper  helper = new _IcontrolEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_updateStatusDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }
        
        /// <summary>
        /// Same steps as remove_playing, matching helpers by their updateStatus field.
        /// </summary>
        public void remove_updateStatus(_IcontrolEvents_updateStatusEventHandler handler)
        {
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int  count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        _IcontrolEvents_SinkHelper  helper = ((_IcontrolEvents_SinkHelper) this.m_aEventSinkHelpers[index]);
                        if (((helper.m_updateStatusDelegate != null) 
                                    && helper.m_updateStatusDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }
    
        /// <summary>
        /// The cast throws if the object is not an IConnectionPointContainer; no connection point
        /// is requested until the first add.
        /// </summary>
        public _IcontrolEvents_EventProvider(object container_of_cpc)
        {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container_of_cpc);
        }
        
        /// <summary>
        /// Calling Dispose more than once is harmless, because Finalize returns at once when the
        /// connection point is already null.
        /// </summary>
        public void Dispose()
        { 
            this.Finalize();
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// The explicit interface event forwards to the public methods, so handlers attached
        /// through the interface share the same lock and helper bookkeeping.
        /// </summary>
        event _IcontrolEvents_playingEventHandler _IcontrolEvents_Event.playing
        {
            add { add_playing(value); }
            remove { remove_playing(value); }
        }

        /// <summary>
        /// Forwards to add_Failed and remove_Failed.
        /// </summary>
        event _IcontrolEvents_FailedEventHandler _IcontrolEvents_Event.Failed
        {
            add { add_Failed(value); }
            remove { remove_Failed(value); }
        }

        /// <summary>
        /// Forwards to add_refresh and remove_refresh.
        /// </summary>
        event _IcontrolEvents_refreshEventHandler _IcontrolEvents_Event.refresh
        {
            add { add_refresh(value); }
            remove { remove_refresh(value); }
        }

        /// <summary>
        /// Forwards to add_updateStatus and remove_updateStatus.
        /// </summary>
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
                // A null connection point means it was never initialized or has already been
                // released, and there is nothing to unadvise.
                if (m_ConnectionPoint == null)
                {
                    return;
                }
                if (m_aEventSinkHelpers != null)
                {
                    // Each remaining cookie is unadvised whatever event its helper was created
                    // for.
                    foreach (_IcontrolEvents_SinkHelper helper in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                }
                // The release comes after the loop because Unadvise needs the connection point;
                // both fields are then nulled so a later add starts over through Init.
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }
}
