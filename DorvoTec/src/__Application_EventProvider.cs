/*
 * Forwards COM events from an application object to .NET delegates by giving each subscribed
 * handler its own sink helper on one shared connection point. The constructor only stores the
 * container. The first add_ call runs Init, which finds the connection point for a fixed interface
 * IID and creates the helper list. Each add_ advises a new helper, stores the returned cookie and
 * the handler in it, and lists it. Each remove_ finds the first helper holding an equal delegate
 * for its event, unadvises that cookie and unlists the helper; removing the last helper releases
 * the connection point and clears both fields, so the next add_ starts again with Init.
 */
namespace DorvoTec
{
    internal sealed partial class __Application_EventProvider : System.IDisposable, __Application_Event
    {
        /// <summary>
        /// Holds one sink helper per successful add_ call, in subscription order, each carrying its
        /// cookie and the delegate for exactly one event. It is null before the first Init and
        /// again after the last helper is removed, which is what makes remove_ calls at those times
        /// do nothing.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// The single connection point every helper is advised on. A null value means "not
        /// connected", and every add_ checks it to decide whether Init must run; remove_ releases
        /// it and sets it back to null when the list empties.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Set once by the constructor and never cleared, so Init can query it again each time the
        /// connection point has been released and a new subscription arrives.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Called only from add_ methods, under the lock, while m_ConnectionPoint is null. It
        /// replaces the list with a new empty one, so it must not run while helpers are still
        /// listed. The null check in add_ ensures this, because m_ConnectionPoint and the list are
        /// only nulled together when the last helper is removed.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmpConnectionPoint = null;
            // This is the IID of the outgoing event interface whose connection point is
            // requested. Advise later accepts a helper only if it implements the interface this
            // IID names.
            System.Guid tmpIID = typeof(__Application).GUID;
            // This ComTypes method is not PreserveSig, so a failing HRESULT surfaces as an
            // exception. In that case m_ConnectionPoint stays null, the list is untouched, and the
            // add_ call that triggered Init fails without listing anything.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            this.m_ConnectionPoint = tmpConnectionPoint;
            // The list is created only after the lookup succeeds, so a failed lookup leaves it as
            // it was, which is null on first use.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes one handler. On a first call m_ConnectionPoint is null, so Init runs. A
        /// helper is then created and advised, the source returns a cookie, the helper records that
        /// cookie and the handler, and the list grows from empty to one entry.
        /// </summary>
        public void add_BeforeSaveDocument(__Application_BeforeSaveDocumentEventHandler handler)
        {
            // Locking on the provider instance makes all add_ and remove_ calls mutually
            // exclusive. Two threads subscribing at once therefore cannot both see a null
            // connection point and both run Init, and the list is never changed concurrently.
            System.Threading.Monitor.Enter(this);
            try
            {
                // This is true on the very first subscription and again after a remove_ has
                // released the connection point because the list became empty.
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                // Every subscription gets its own helper, even when other events are already
                // subscribed. Each handler therefore has an independent cookie that can be
                // unadvised without affecting the others.
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                // Advise runs before the helper is listed. If it throws, nothing is added to the
                // list, and the finally block still releases the lock.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                // The cookie is the only key Unadvise accepts, so it has to be on the helper
                // before remove_ can find that helper.
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforeSaveDocumentDelegate = handler;
                // Nothing checks for an existing equal subscription. Adding the same handler twice
                // produces two helpers with two cookies, and each remove_BeforeSaveDocument call
                // takes away only one of them.
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the first listed helper whose BeforeSaveDocument delegate equals the
        /// handler. Trace with the list [h1 for BeforeSaveDocument, h2 for AfterSaveDocument]:
        /// tmpCount is 2, index 0 matches, h1 is removed and unadvised, and since 2 &gt; 1 the loop
        /// breaks, leaving the connection point open for h2.
        /// </summary>
        public void remove_BeforeSaveDocument(__Application_BeforeSaveDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null before any add_ call and after the last helper has been
                // removed. In both cases there is nothing to unadvise, and the method returns
                // without touching the connection point.
                if ((this.m_aEventSinkHelpers != null))
                {
                    // The count is taken before any removal. A tmpCount of 1 later tells the code
                    // that the matched helper was the only entry and the list is now empty.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            // Only add_ methods insert into the list, and they insert only sink
                            // helpers, so this cast holds for every entry.
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            // Helpers created for other events have a null delegate in this field
                            // and are skipped. Delegate.Equals compares target and method, so a
                            // newly built delegate over the same method and instance matches the
                            // one passed to add_. A helper whose delegate here is null, including
                            // one added with a null handler, is never selected.
                            if (((tmpSinkHelper.m_BeforeSaveDocumentDelegate != null)
                                        && tmpSinkHelper.m_BeforeSaveDocumentDelegate.Equals(handler)))
                            {
                                // The helper is removed from the list before Unadvise runs. If
                                // Unadvise throws, the helper is already unlisted, and the
                                // exception passes out through the finally block.
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                // The loop always stops at the first match. The index shift caused
                                // by RemoveAt therefore never affects the scan, and later
                                // duplicates of the same handler stay subscribed.
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                // This is reached only when the removed helper was the sole entry,
                                // that is, tmpCount was 1. Releasing the wrapper and nulling the
                                // field makes the next add_ call run Init and look the connection
                                // point up again from the container.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                // Nulling the list together with the connection point keeps the
                                // two fields in step, which both the Init guard in add_ and the
                                // null check in remove_ depend on.
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // If nothing matches, the index reaches tmpCount and the method
                            // returns with the list and connection point unchanged, so an unknown
                            // handler is ignored without error.
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Follows the same sequence as add_BeforeSaveDocument but fills the AfterSaveDocument
        /// slot. With one BeforeSaveDocument helper already listed, Init is skipped because the
        /// connection point is set, a second helper is advised, and the list holds two entries with
        /// distinct cookies.
        /// </summary>
        public void add_AfterSaveDocument(__Application_AfterSaveDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterSaveDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// A helper listed for BeforeSaveDocument has a null AfterSaveDocument field and is passed
        /// over here. Each event's subscriptions are therefore removed only through that event's
        /// own remove_ method.
        /// </summary>
        public void remove_AfterSaveDocument(__Application_AfterSaveDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterSaveDocumentDelegate != null)
                                        && tmpSinkHelper.m_AfterSaveDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The handler is stored on the helper only after Advise returns, and the helper is listed
        /// last. The list therefore only ever holds helpers that already have a cookie and a
        /// delegate.
        /// </summary>
        public void add_BeforePrint(__Application_BeforePrintEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforePrintDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Trace with the list [a, b, c], all BeforePrint helpers, where b holds the handler:
        /// tmpCount is 3, index 0 does not match, index 1 does, RemoveAt(1) drops b, its cookie is
        /// unadvised, and since 3 &gt; 1 the loop breaks with [a, c] left.
        /// </summary>
        public void remove_BeforePrint(__Application_BeforePrintEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforePrintDelegate != null)
                                        && tmpSinkHelper.m_BeforePrintDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// This is independent of add_BeforePrint. Subscribing the same object to both events
        /// creates two helpers with two cookies, and removing one leaves the other advised.
        /// </summary>
        public void add_BeforePrintDocument(__Application_BeforePrintDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforePrintDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Trace of a duplicate: adding handler h twice gives [s1, s2]. The first remove takes s1
        /// with tmpCount 2 and keeps the connection. The second finds tmpCount 1, takes s2,
        /// releases the connection point and nulls both fields.
        /// </summary>
        public void remove_BeforePrintDocument(__Application_BeforePrintDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforePrintDocumentDelegate != null)
                                        && tmpSinkHelper.m_BeforePrintDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After every helper has been removed, this call finds m_ConnectionPoint null and runs
        /// Init. Init replaces the null list with an empty one before the new helper is added, so
        /// the provider reconnects from scratch.
        /// </summary>
        public void add_BeforePreviewAction(__Application_BeforePreviewActionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforePreviewActionDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Calling this twice for a single add_ is harmless. The first call removes the helper, and
        /// the second finds either a null list or no equal delegate and changes nothing.
        /// </summary>
        public void remove_BeforePreviewAction(__Application_BeforePreviewActionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforePreviewActionDelegate != null)
                                        && tmpSinkHelper.m_BeforePreviewActionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The finally block releases the lock even when Init or Advise throws, so a failed
        /// subscription does not block later add_ or remove_ calls.
        /// </summary>
        public void add_AfterOpenDocument(__Application_AfterOpenDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterOpenDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removing one event's handler never touches other events' helpers. With one
        /// AfterOpenDocument helper and one AfterAppExit helper listed, removing the first sees
        /// tmpCount 2 &gt; 1 and keeps the connection open for the second.
        /// </summary>
        public void remove_AfterOpenDocument(__Application_AfterOpenDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterOpenDocumentDelegate != null)
                                        && tmpSinkHelper.m_AfterOpenDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// All events share the one connection point, and Init uses the same IID whichever add_
        /// triggers it. The first subscription of any event therefore decides when the connection
        /// is made.
        /// </summary>
        public void add_BeforeConvertDocument(__Application_BeforeConvertDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforeConvertDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Delegates over the same method but different target objects are not equal. Removal must
        /// pass a delegate over the same instance that was subscribed, or the scan finds nothing.
        /// </summary>
        public void remove_BeforeConvertDocument(__Application_BeforeConvertDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforeConvertDocumentDelegate != null)
                                        && tmpSinkHelper.m_BeforeConvertDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The lock is a Monitor on the provider object itself, so any other code that locks the
        /// same instance also waits on these subscriptions.
        /// </summary>
        public void add_AfterConvertDocument(__Application_AfterConvertDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterConvertDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Every subscription of every event sits in one list, so the scan is linear in the total
        /// count. With n entries, a handler that is not found costs n comparisons.
        /// </summary>
        public void remove_AfterConvertDocument(__Application_AfterConvertDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterConvertDocumentDelegate != null)
                                        && tmpSinkHelper.m_AfterConvertDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After any sequence of calls, the list length equals the number of successful add_ calls
        /// minus the number of remove_ calls that found a match, as long as the list has not been
        /// reset by a full release.
        /// </summary>
        public void add_AfterNewDocument(__Application_AfterNewDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterNewDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// If Init succeeded but the first Advise threw, the list is non-null and empty. Here
        /// tmpCount is then 0, the guard skips the loop, and the method returns without calling
        /// Unadvise.
        /// </summary>
        public void remove_AfterNewDocument(__Application_AfterNewDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterNewDocumentDelegate != null)
                                        && tmpSinkHelper.m_AfterNewDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only the cookie and the BeforeRenameDocument delegate are assigned on the new helper.
        /// Nothing is shared between helpers except the connection point they are advised on.
        /// </summary>
        public void add_BeforeRenameDocument(__Application_BeforeRenameDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforeRenameDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// When a match is found, the helper's own fields are left as they are. The helper object
        /// is simply dropped from the list after its cookie is unadvised.
        /// </summary>
        public void remove_BeforeRenameDocument(__Application_BeforeRenameDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforeRenameDocumentDelegate != null)
                                        && tmpSinkHelper.m_BeforeRenameDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The cookie is whatever the COM source assigns. The code treats it as opaque and only
        /// passes it back to Unadvise.
        /// </summary>
        public void add_AfterRenameDocument(__Application_AfterRenameDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterRenameDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// List order decides which entry goes. With [x, y] both holding equal AfterRenameDocument
        /// delegates, x, the older subscription, is removed and y stays advised.
        /// </summary>
        public void remove_AfterRenameDocument(__Application_AfterRenameDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterRenameDocumentDelegate != null)
                                        && tmpSinkHelper.m_AfterRenameDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// If Init throws on a first call, m_ConnectionPoint stays null, so the next add_ call for
        /// any event retries Init from the beginning.
        /// </summary>
        public void add_BeforeDeleteDocument(__Application_BeforeDeleteDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforeDeleteDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The release branch runs only when tmpCount is exactly 1 and that one helper matches. If
        /// the single helper does not match, the loop ends and nothing is released.
        /// </summary>
        public void remove_BeforeDeleteDocument(__Application_BeforeDeleteDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforeDeleteDocumentDelegate != null)
                                        && tmpSinkHelper.m_BeforeDeleteDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The lock is held across the Advise call, so a slow COM round trip delays other threads
        /// that are subscribing or unsubscribing for its whole duration.
        /// </summary>
        public void add_AfterDeleteDocument(__Application_AfterDeleteDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterDeleteDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// ReleaseComObject and the nulling happen in the same locked block, so no other add_ or
        /// remove_ can reach a released wrapper through m_ConnectionPoint.
        /// </summary>
        public void remove_AfterDeleteDocument(__Application_AfterDeleteDocumentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterDeleteDocumentDelegate != null)
                                        && tmpSinkHelper.m_AfterDeleteDocumentDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Each add_ either grows the list by exactly one advised helper or throws. No path lists a
        /// helper without first obtaining its cookie.
        /// </summary>
        public void add_AfterAppExit(__Application_AfterAppExitEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterAppExitDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The removed helper is a managed object handed to COM and is not passed to
        /// ReleaseComObject. Only the connection point wrapper is released, and only on the last
        /// removal.
        /// </summary>
        public void remove_AfterAppExit(__Application_AfterAppExitEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterAppExitDelegate != null)
                                        && tmpSinkHelper.m_AfterAppExitDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// If BeforeContactSelection and AfterContactSelection handlers are added in that order,
        /// the list holds two helpers, one per event. Each is advised separately on the same
        /// connection point.
        /// </summary>
        public void add_BeforeContactSelection(__Application_BeforeContactSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforeContactSelectionDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Starting from that two-entry list, removing this handler finds it at index 0 with
        /// tmpCount 2, so only it goes. Removing the AfterContactSelection handler next finds
        /// tmpCount 1 and also releases the connection point.
        /// </summary>
        public void remove_BeforeContactSelection(__Application_BeforeContactSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforeContactSelectionDelegate != null)
                                        && tmpSinkHelper.m_BeforeContactSelectionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Nothing in this method checks whether Dispose has run. A call made afterwards goes
        /// through the same steps, using the stored container if Init is needed.
        /// </summary>
        public void add_AfterContactSelection(__Application_AfterContactSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterContactSelectionDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The do-while body is entered only when tmpCount is above zero. This means it runs at
        /// least once and that index 0 is always within bounds.
        /// </summary>
        public void remove_AfterContactSelection(__Application_AfterContactSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterContactSelectionDelegate != null)
                                        && tmpSinkHelper.m_AfterContactSelectionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The helper is handed to Advise as a plain object, and COM interop provides the callable
        /// wrapper that the source calls back through.
        /// </summary>
        public void add_BeforeShippingSelection(__Application_BeforeShippingSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforeShippingSelectionDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The equality test comes before any COM call, so a handler that matches nothing causes no
        /// interop calls at all.
        /// </summary>
        public void remove_BeforeShippingSelection(__Application_BeforeShippingSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforeShippingSelectionDelegate != null)
                                        && tmpSinkHelper.m_BeforeShippingSelectionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The lock covers Init, Advise and the list insert together. A remove_ call therefore
        /// never sees a helper that is listed without its cookie or handler.
        /// </summary>
        public void add_AfterShippingSelection(__Application_AfterShippingSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_AfterShippingSelectionDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// If an earlier removal released the connection point, the list is null and this call
        /// returns at once without calling Unadvise on a null connection point.
        /// </summary>
        public void remove_AfterShippingSelection(__Application_AfterShippingSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_AfterShippingSelectionDelegate != null)
                                        && tmpSinkHelper.m_AfterShippingSelectionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Like every add_ here, it returns nothing, so callers never see the cookie and must keep
        /// the handler instance in order to unsubscribe.
        /// </summary>
        public void add_BeforeEmailRecipientSelection(__Application_BeforeEmailRecipientSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __Application_SinkHelper tmpSinkHelper = new __Application_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BeforeEmailRecipientSelectionDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// If the e-mail recipient handler is the only helper listed, removing it returns the
        /// provider to its constructed state: container set, connection point and list null.
        /// </summary>
        public void remove_BeforeEmailRecipientSelection(__Application_BeforeEmailRecipientSelectionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    if ((0 < tmpCount))
                    {
                        do
                        {
                            __Application_SinkHelper tmpSinkHelper = ((__Application_SinkHelper)(this.m_aEventSinkHelpers[tmpIndex]));
                            if (((tmpSinkHelper.m_BeforeEmailRecipientSelectionDelegate != null)
                                        && tmpSinkHelper.m_BeforeEmailRecipientSelectionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            tmpIndex = (tmpIndex + 1);
                        } while ((tmpIndex < tmpCount));
                    }
                }
            } finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only casts and stores the container, and no connection point is requested until the
        /// first add_. For a COM object the cast performs QueryInterface, and an object without
        /// IConnectionPointContainer throws InvalidCastException here.
        /// </summary>
        public __Application_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }

        /// <summary>
        /// Looks up Object.Finalize by reflection and invokes it on this instance.
        /// MethodInfo.Invoke dispatches virtual methods, so any Finalize override the class has
        /// runs now.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            // Keeps the garbage collector from running the finalizer again later for this
            // instance.
            System.GC.SuppressFinalize(this);
        }
    }
}
