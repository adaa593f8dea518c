namespace MMI32Lib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Handles incoming events by invoking the strongly-typed delegates that have been added to it.
    /// </summary>
    internal sealed partial class _DMMI32Events_EventProvider : _DMMI32Events_Event, System.IDisposable
    {
        /// <summary>
        /// The connection point container of the source object.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// The list of event sinks maintained by this connection point.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// The connection point that we're implementing.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Finds the connection point for the event interface and creates the list of event sinks.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pLocalConnectionPoint = null;
            // The GUID names the outgoing event interface whose connection point is looked up. If
            // the container has no connection point for it, FindConnectionPoint throws a
            // COMException.
            System.Guid aGuid = new System.Guid("{3545EAE7-AEB4-11D1-8826-0020AF715404}");
            // If this call throws, neither field is set, so the next add method calls Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref aGuid, out pLocalConnectionPoint);
            this.m_ConnectionPoint = pLocalConnectionPoint;
            // Init replaces the list outright. The add methods reach it only while
            // m_ConnectionPoint is null, which in this class is before the first add or after the
            // last sink was removed, so no tracked sink is dropped.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Adds a new 'NewListData' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_NewListDataEventHandler to be invoked when the event is fired.</param>
        public void add_NewListData(_DMMI32Events_NewListDataEventHandler aCallback)
        {
            // Every add and remove method locks the provider object itself. Subscriptions to
            // different events are therefore serialized against one another and against any
            // outside code that locks this same object.
            System.Threading.Monitor.Enter(this);
            try
            {
                // The connection point is looked up lazily, on the first subscription and again
                // after the last subscription of any kind has been removed.
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                // Each handler gets its own sink and its own Advise, so three handlers mean three
                // server connections. Adding the same delegate twice advises twice.
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                // Advise runs before the sink is recorded. If it throws, nothing is added to the
                // list and the finally block still releases the lock.
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                // The cookie is the only handle Unadvise accepts, so it has to stay with the sink
                // for the matching remove.
                aSink.m_dwCookie = aCookie;
                // Only this delegate field is set on the sink. remove_NewListData finds the sink
                // by it, and the remove methods for other events see null and skip it.
                aSink.m_NewListDataDelegate = aCallback;
                // The list mixes sinks of every event kind. Its count is what the remove methods
                // use to decide when to release the connection point.
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'NewListData' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_NewListDataEventHandler to be removed. If the 'NewListData' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_NewListData(_DMMI32Events_NewListDataEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null when nothing has been added yet or after the last sink was
                // removed, and then removing does nothing.
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is taken before removal, so a value of 1 means this list held
                    // nothing but the sink about to be removed.
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Delegate equality compares target and method, so a fresh delegate for
                        // the same method on the same object matches. Only the first match is
                        // removed, and a handler added twice needs two removes.
                        if (aSink.m_NewListDataDelegate != null && aSink.m_NewListDataDelegate.Equals(aCallback))
                        {
                            // The sink leaves the list before Unadvise. If Unadvise throws, the
                            // sink is already out of the list and the exception reaches the caller
                            // after the lock is released.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise with the stored cookie detaches exactly this sink's
                            // connection on the server side.
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // This was the last sink of any event kind, not only the last
                            // NewListData handler. The connection point is released and both
                            // fields are cleared so the next add runs Init again.
                            if (aCount == 1)
                            {
                                // ReleaseComObject drops the wrapper's reference to the connection
                                // point now rather than at garbage collection.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                // Both fields go null together. The add methods test only
                                // m_ConnectionPoint and the remove methods test only the list, and
                                // clearing both keeps those tests in step.
                                this.m_aEventSinkHelpers = null;
                            }
                            // The break is required. After RemoveAt the list is shorter than
                            // aCount, so going on would skip an entry and could index past the
                            // end.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'KeyboardKeyPress' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_KeyboardKeyPressEventHandler to be invoked when the event is fired.</param>
        public void add_KeyboardKeyPress(_DMMI32Events_KeyboardKeyPressEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Only the KeyboardKeyPress delegate is set, so remove_KeyboardKeyPress finds this
                // sink by that field and the other remove methods skip it.
                aSink.m_KeyboardKeyPressDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'KeyboardKeyPress' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_KeyboardKeyPressEventHandler to be removed. If the 'KeyboardKeyPress' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_KeyboardKeyPress(_DMMI32Events_KeyboardKeyPressEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // The match is by delegate equality and takes the first match only. A
                        // KeyboardKeyPress handler added twice needs two removes.
                        if (aSink.m_KeyboardKeyPressDelegate != null && aSink.m_KeyboardKeyPressDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // aCount is the total across all event kinds, so the connection point
                            // is released only when no sink of any kind remains.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // The break keeps the loop from reading the shortened list with the
                            // old count.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'Terminate' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_TerminateEventHandler to be invoked when the event is fired.</param>
        public void add_Terminate(_DMMI32Events_TerminateEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Each Terminate handler gets its own advised sink and cookie, independent of
                // sinks for other events.
                aSink.m_TerminateDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'Terminate' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_TerminateEventHandler to be removed. If the 'Terminate' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_Terminate(_DMMI32Events_TerminateEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Sinks advised for other events have a null Terminate delegate and are
                        // passed over here.
                        if (aSink.m_TerminateDelegate != null && aSink.m_TerminateDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // Releasing here also ends the lookup state shared with every other
                            // event, so the next add of any kind calls Init.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'SMasterConnect' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_SMasterConnectEventHandler to be invoked when the event is fired.</param>
        public void add_SMasterConnect(_DMMI32Events_SMasterConnectEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Only the SMasterConnect delegate is set, so this sink is found only by
                // remove_SMasterConnect.
                aSink.m_SMasterConnectDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'SMasterConnect' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_SMasterConnectEventHandler to be removed. If the 'SMasterConnect' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_SMasterConnect(_DMMI32Events_SMasterConnectEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Only the first sink holding an equal SMasterConnect delegate is removed,
                        // even if the same handler was added more than once.
                        if (aSink.m_SMasterConnectDelegate != null && aSink.m_SMasterConnectDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // Because the count was taken before RemoveAt, a value of 1 means the
                            // list is now empty.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'SMasterDisConnect' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_SMasterDisConnectEventHandler to be invoked when the event is fired.</param>
        public void add_SMasterDisConnect(_DMMI32Events_SMasterDisConnectEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Only the SMasterDisConnect delegate is set on this sink; the other delegate
                // fields stay null.
                aSink.m_SMasterDisConnectDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'SMasterDisConnect' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_SMasterDisConnectEventHandler to be removed. If the 'SMasterDisConnect' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_SMasterDisConnect(_DMMI32Events_SMasterDisConnectEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Delegate equality, first match only. A remove for a handler that was
                        // never added leaves everything unchanged.
                        if (aSink.m_SMasterDisConnectDelegate != null && aSink.m_SMasterDisConnectDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // The last sink of any kind releases the shared connection point and
                            // clears the list.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'TimeChange' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_TimeChangeEventHandler to be invoked when the event is fired.</param>
        public void add_TimeChange(_DMMI32Events_TimeChangeEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // The TimeChange handler gets its own Advise and cookie. The sink is recorded only
                // after Advise succeeds.
                aSink.m_TimeChangeDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'TimeChange' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_TimeChangeEventHandler to be removed. If the 'TimeChange' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_TimeChange(_DMMI32Events_TimeChangeEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Sinks for other events hold null here and are skipped by the null test
                        // before Equals.
                        if (aSink.m_TimeChangeDelegate != null && aSink.m_TimeChangeDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // Both fields are cleared together so the add and remove null tests
                            // stay in step.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'SMasterInfo' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_SMasterInfoEventHandler to be invoked when the event is fired.</param>
        public void add_SMasterInfo(_DMMI32Events_SMasterInfoEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Only the SMasterInfo delegate is set, so remove_SMasterInfo is the only remove
                // that matches this sink.
                aSink.m_SMasterInfoDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'SMasterInfo' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_SMasterInfoEventHandler to be removed. If the 'SMasterInfo' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_SMasterInfo(_DMMI32Events_SMasterInfoEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // The first equal SMasterInfo delegate wins. Any duplicates need further
                        // removes.
                        if (aSink.m_SMasterInfoDelegate != null && aSink.m_SMasterInfoDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // The release happens only when this removal empties the list of all
                            // event kinds.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'NewTrendHistory' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_NewTrendHistoryEventHandler to be invoked when the event is fired.</param>
        public void add_NewTrendHistory(_DMMI32Events_NewTrendHistoryEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Each NewTrendHistory handler gets a separate server connection through its own
                // Advise.
                aSink.m_NewTrendHistoryDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'NewTrendHistory' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_NewTrendHistoryEventHandler to be removed. If the 'NewTrendHistory' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_NewTrendHistory(_DMMI32Events_NewTrendHistoryEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Delegate equality, first match only. Sinks for other events have null
                        // here.
                        if (aSink.m_NewTrendHistoryDelegate != null && aSink.m_NewTrendHistoryDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // The last remaining sink of any kind triggers release of the shared
                            // connection point.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'NewTrendData' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_NewTrendDataEventHandler to be invoked when the event is fired.</param>
        public void add_NewTrendData(_DMMI32Events_NewTrendDataEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Only the NewTrendData delegate is set, so this sink is matched only by
                // remove_NewTrendData.
                aSink.m_NewTrendDataDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'NewTrendData' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_NewTrendDataEventHandler to be removed. If the 'NewTrendData' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_NewTrendData(_DMMI32Events_NewTrendDataEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Only the first equal NewTrendData delegate is removed; duplicates need
                        // more removes.
                        if (aSink.m_NewTrendDataDelegate != null && aSink.m_NewTrendDataDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // The count taken before RemoveAt equals 1 only when this was the sole
                            // sink left.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'AddAlarmPoints' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_AddAlarmPointsEventHandler to be invoked when the event is fired.</param>
        public void add_AddAlarmPoints(_DMMI32Events_AddAlarmPointsEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // The AddAlarmPoints handler gets its own sink and cookie. Adding it twice advises
                // twice.
                aSink.m_AddAlarmPointsDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'AddAlarmPoints' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_AddAlarmPointsEventHandler to be removed. If the 'AddAlarmPoints' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_AddAlarmPoints(_DMMI32Events_AddAlarmPointsEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Delegate equality, first match only. A handler that is not present
                        // leaves the list unchanged.
                        if (aSink.m_AddAlarmPointsDelegate != null && aSink.m_AddAlarmPointsDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // Releasing here ends the shared connection point for every event kind
                            // until the next add.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'AlarmData' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_AlarmDataEventHandler to be invoked when the event is fired.</param>
        public void add_AlarmData(_DMMI32Events_AlarmDataEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Only the AlarmData delegate is set; the other delegate fields on this sink stay
                // null.
                aSink.m_AlarmDataDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'AlarmData' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_AlarmDataEventHandler to be removed. If the 'AlarmData' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_AlarmData(_DMMI32Events_AlarmDataEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Sinks advised for other events are passed over by the null test.
                        if (aSink.m_AlarmDataDelegate != null && aSink.m_AlarmDataDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // The list and the connection point are cleared together once no sink
                            // of any kind remains.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'DelAlarmPoints' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_DelAlarmPointsEventHandler to be invoked when the event is fired.</param>
        public void add_DelAlarmPoints(_DMMI32Events_DelAlarmPointsEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Each DelAlarmPoints handler is advised separately and recorded only after Advise
                // succeeds.
                aSink.m_DelAlarmPointsDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'DelAlarmPoints' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_DelAlarmPointsEventHandler to be removed. If the 'DelAlarmPoints' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_DelAlarmPoints(_DMMI32Events_DelAlarmPointsEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // The first equal DelAlarmPoints delegate is removed; a duplicate needs a
                        // second remove.
                        if (aSink.m_DelAlarmPointsDelegate != null && aSink.m_DelAlarmPointsDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // aCount counts sinks of all kinds, so this fires only for the very
                            // last subscription.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'NewAlarmList' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_NewAlarmListEventHandler to be invoked when the event is fired.</param>
        public void add_NewAlarmList(_DMMI32Events_NewAlarmListEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // Only the NewAlarmList delegate is set, so this sink is found only by
                // remove_NewAlarmList.
                aSink.m_NewAlarmListDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'NewAlarmList' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_NewAlarmListEventHandler to be removed. If the 'NewAlarmList' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_NewAlarmList(_DMMI32Events_NewAlarmListEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Delegate equality, first match only. Other event kinds hold null here.
                        if (aSink.m_NewAlarmListDelegate != null && aSink.m_NewAlarmListDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // Releasing here means the next add of any event kind calls Init
                            // again.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a new 'ScreenMessage' event sink that will be invoked whenever the
        /// server fires the corresponding events.
        /// </summary>
        /// <param name="aCallback">The _DMMI32Events_ScreenMessageEventHandler to be invoked when the event is fired.</param>
        public void add_ScreenMessage(_DMMI32Events_ScreenMessageEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    Init();
                }
                _DMMI32Events_SinkHelper aSink = new _DMMI32Events_SinkHelper();
                int aCookie = 0;
                this.m_ConnectionPoint.Advise(aSink, out aCookie);
                aSink.m_dwCookie = aCookie;
                // The ScreenMessage handler gets its own Advise and cookie, independent of all
                // other sinks.
                aSink.m_ScreenMessageDelegate = aCallback;
                this.m_aEventSinkHelpers.Add(aSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes an existing 'ScreenMessage' event sink.
        /// </summary>
        /// <param name="aCallback">
        /// The _DMMI32Events_ScreenMessageEventHandler to be removed. If the 'ScreenMessage' 
        /// event sink is not currently added, this function has no effect (just like
        /// 'remove' for .NET events).
        /// </param>
        public void remove_ScreenMessage(_DMMI32Events_ScreenMessageEventHandler aCallback)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aCount; i++)
                    {
                        _DMMI32Events_SinkHelper aSink = (_DMMI32Events_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Only the first equal ScreenMessage delegate is removed, and null fields
                        // from other kinds are skipped.
                        if (aSink.m_ScreenMessageDelegate != null && aSink.m_ScreenMessageDelegate.Equals(aCallback))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                            // The last sink of any kind releases the shared connection point and
                            // clears both fields.
                            if (aCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Constructor that takes an object that implements the standard
        /// IConnectionPointContainer interface.
        /// </summary>
        /// <param name="aObject">Object that implements IConnectionPointContainer</param>
        public _DMMI32Events_EventProvider(object aObject)
        {
            // For a COM object this cast queries for IConnectionPointContainer and throws
            // InvalidCastException if the object lacks it. No connection point is looked up until
            // the first add.
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)aObject;
        }

        /// <summary>
        /// Releases all resources used by this object.
        /// </summary>
        public void Dispose()
        {
            // Finalize is called directly and finalization is then suppressed, so the same cleanup
            // does not run a second time on the finalizer thread.
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
