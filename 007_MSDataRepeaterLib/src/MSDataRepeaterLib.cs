using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Threading;

namespace MSDataRepeaterLib
{



    /// <summary>
    ///Sink helper is a helper object that implements derived event interface of id 5EED19E0-8909-11D0-9483-00A0C91110ED.
    ///Using sink helper such model is possible: lightweight proxy class for particular incoming event receives an event and dispatches it 
    ///through delegates mechanism to heavyweight handling object.
    ///This mechanism allows to separate event receiver lifetime from lifetime of event sender.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class DDataRepeaterEvents_SinkHelper : DDataRepeaterEvents
    {

		//actual delegate where event should be dispatched.
		public DDataRepeaterEvents_RepeatedControlUnloadEventHandler m_RepeatedControlUnloadDelegate;
		public DDataRepeaterEvents_RepeatedControlLoadedEventHandler m_RepeatedControlLoadedDelegate;
		public DDataRepeaterEvents_DataUpdateEventHandler m_DataUpdateDelegate;
		public DDataRepeaterEvents_CurrentRecordChangedEventHandler m_CurrentRecordChangedDelegate;
		public DDataRepeaterEvents_VisibleRecordsChangedEventHandler m_VisibleRecordsChangedDelegate;
		public DDataRepeaterEvents_ActiveRowChangedEventHandler m_ActiveRowChangedDelegate;
		public DDataRepeaterEvents_MouseUpEventHandler m_MouseUpDelegate;
		public DDataRepeaterEvents_MouseMoveEventHandler m_MouseMoveDelegate;
		public DDataRepeaterEvents_MouseDownEventHandler m_MouseDownDelegate;
		public DDataRepeaterEvents_KeyPressEventHandler m_KeyPressDelegate;
		public DDataRepeaterEvents_KeyUpEventHandler m_KeyUpDelegate;
		public DDataRepeaterEvents_KeyDownEventHandler m_KeyDownDelegate;
		public DDataRepeaterEvents_DblClickEventHandler m_DblClickDelegate;
		public DDataRepeaterEvents_ClickEventHandler m_ClickDelegate;

        //cookie of connection.
        public int m_dwCookie;

        // Methods
        /// <summary>
        ///Sink helper constructor.
        /// </summary>
        internal DDataRepeaterEvents_SinkHelper ()
        {
			//delegates are set to null. Actual value could be set with add_EventName family functions.
			m_dwCookie=0;
			// The provider sets exactly one of these per helper, right after Advise. The rest stay
			// null, so this helper ignores every other event.
			m_RepeatedControlUnloadDelegate=null;
			m_RepeatedControlLoadedDelegate=null;
			m_DataUpdateDelegate=null;
			m_CurrentRecordChangedDelegate=null;
			m_VisibleRecordsChangedDelegate=null;
			m_ActiveRowChangedDelegate=null;
			m_MouseUpDelegate=null;
			m_MouseMoveDelegate=null;
			m_MouseDownDelegate=null;
			m_KeyPressDelegate=null;
			m_KeyUpDelegate=null;
			m_KeyDownDelegate=null;
			m_DblClickDelegate=null;
			m_ClickDelegate=null;
		}

		/// <summary>
		///RepeatedControlUnload event dispatcher.
		/// </summary>
		public void RepeatedControlUnload()
		{
			// Every advised helper receives every event from the control. Only the helper created
			// for this event has a non-null delegate here, so the others return without doing
			// anything.
			if (m_RepeatedControlUnloadDelegate!=null)
				m_RepeatedControlUnloadDelegate();
		}

		/// <summary>
		///RepeatedControlLoaded event dispatcher.
		/// </summary>
		public void RepeatedControlLoaded()
		{
			if (m_RepeatedControlLoadedDelegate!=null)
				m_RepeatedControlLoadedDelegate();
		}

		/// <summary>
		///DataUpdate event dispatcher.
		/// </summary>
		public void DataUpdate(ref bool cancel , object record , string field)
		{
			// cancel is passed by reference, so a value the handler sets goes back to the control
			// through this call. With no handler, cancel is returned unchanged.
			if (m_DataUpdateDelegate!=null)
				m_DataUpdateDelegate(ref cancel,  record,  field);
		}

		/// <summary>
		///CurrentRecordChanged event dispatcher.
		/// </summary>
		public void CurrentRecordChanged()
		{
			if (m_CurrentRecordChangedDelegate!=null)
				m_CurrentRecordChangedDelegate();
		}

		/// <summary>
		///VisibleRecordsChanged event dispatcher.
		/// </summary>
		public void VisibleRecordsChanged()
		{
			if (m_VisibleRecordsChangedDelegate!=null)
				m_VisibleRecordsChangedDelegate();
		}

		/// <summary>
		///ActiveRowChanged event dispatcher.
		/// </summary>
		public void ActiveRowChanged()
		{
			if (m_ActiveRowChangedDelegate!=null)
				m_ActiveRowChangedDelegate();
		}

		/// <summary>
		///MouseUp event dispatcher.
		/// </summary>
		public void MouseUp(  short button , short shift , int x , int y)
		{
			if (m_MouseUpDelegate!=null)
				m_MouseUpDelegate( button,  shift,  x,  y);
		}

		/// <summary>
		///MouseMove event dispatcher.
		/// </summary>
		public void MouseMove(  short button , short shift , int x , int y)
		{
			if (m_MouseMoveDelegate!=null)
				m_MouseMoveDelegate( button,  shift,  x,  y);
		}

		/// <summary>
		///MouseDown event dispatcher.
		/// </summary>
		public void MouseDown(  short button , short shift , int x , int y)
		{
			if (m_MouseDownDelegate!=null)
				m_MouseDownDelegate( button,  shift,  x,  y);
		}

		/// <summary>
		///KeyPress event dispatcher.
		/// </summary>
		public void KeyPress(ref short keyAscii)
		{
			// keyAscii is passed by reference, so a handler can change the key value the control
			// gets back.
			if (m_KeyPressDelegate!=null)
				m_KeyPressDelegate(ref keyAscii);
		}

		/// <summary>
		///KeyUp event dispatcher.
		/// </summary>
		public void KeyUp(ref short keyCode , short shift)
		{
			// keyCode is passed by reference, so a handler can change the value the control gets
			// back. shift is passed by value.
			if (m_KeyUpDelegate!=null)
				m_KeyUpDelegate(ref keyCode,  shift);
		}

		/// <summary>
		///KeyDown event dispatcher.
		/// </summary>
		public void KeyDown(ref short keyCode , short shift)
		{
			if (m_KeyDownDelegate!=null)
				m_KeyDownDelegate(ref keyCode,  shift);
		}

		/// <summary>
		///DblClick event dispatcher.
		/// </summary>
		public void DblClick()
		{
			if (m_DblClickDelegate!=null)
				m_DblClickDelegate();
		}

		/// <summary>
		///Click event dispatcher.
		/// </summary>
		public void Click()
		{
			if (m_ClickDelegate!=null)
				m_ClickDelegate();
		}

    }; 

    /// <summary>
    ///Event provider class for derived event groups.
    /// </summary>
    sealed internal class DDataRepeaterEvents_EventProvider : DDataRepeaterEvents_Event , IDisposable
    {
       	//reference to connection point.
       	private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

		//event provider works together with sink helper objects. When the source (coclass instance)
		//requests a connection - special sink helper object is being created.
		//This sink helper receives events and passes them through delegate to actual event-receiving object.
		private ArrayList	m_aEventSinkHelpers;

		//reference to connection point container.
		private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;

       	//assigns connection point of an interface of id 5EED19E0-8909-11D0-9483-00A0C91110ED.
       	private void Init()
       	{
       		UCOMIConnectionPoint pcpOut=null;

       		// The id of DDataRepeaterEvents, the interface the helpers implement. The connection
       		// point must be the one for that interface, or Advise would be handed sinks of the
       		// wrong type.
       		Guid IID=typeof(DDataRepeaterEvents).GUID;
       		// Runs under the lock of an add accessor. It runs once per cycle of first add to last
       		// remove, not once per provider.
       		m_ConnectionPointContainer.FindConnectionPoint(ref IID,out pcpOut);
       		m_ConnectionPoint=pcpOut;
       		// A fresh list replaces the one that was nulled when the last helper was removed.
       		m_aEventSinkHelpers=new ArrayList();
       	}


		/// <summary>
		///RepeatedControlUnload event.
		/// </summary>
		public event DDataRepeaterEvents_RepeatedControlUnloadEventHandler RepeatedControlUnload
		{
			//Adds handler to RepeatedControlUnload event.
			add
			{
				// All events lock the same provider object, so adds and removes across every event
				// run one at a time and share one list and one connection point.
				Monitor.Enter(this);
				try
				{
					// This is null before the first subscription and again after the last one is
					// removed. In both cases Init looks the connection point up anew and starts an
					// empty list.
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					// Each subscription gets its own helper and its own Advise, even when the same
					// delegate is added again.
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					// If Advise throws, the helper is never stored and finally still releases the
					// lock. The connection point found by Init is kept.
					m_ConnectionPoint.Advise(pSink, out cookie);
					// Remove needs this cookie to Unadvise exactly this helper.
					pSink.m_dwCookie=cookie;
					// The delegate is stored after Advise. An event the control raises in between
					// reaches a helper whose delegates are all null, and that event is dropped.
					pSink.m_RepeatedControlUnloadDelegate=value;
					// The list is the only way remove finds this helper and its cookie.
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from RepeatedControlUnload event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					// Before the first add and after the last remove there is no list, and nothing
					// to remove. Count is read before RemoveAt, so Count==1 below means the list
					// held only this helper and is now empty. With three helpers spread over any events,
					// Count is 3 and the connection stays open.
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Delegate Equals compares target and method, so an equal delegate
						// matches, not only the same instance. Helpers made for other events have
						// this field null and are skipped.
						if (pSink.m_RepeatedControlUnloadDelegate !=null && pSink.m_RepeatedControlUnloadDelegate.Equals(value))
						{
							// The helper leaves the list before Unadvise. If Unadvise throws, the
							// helper is already gone from the list and the lock is still released
							// by finally.
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							// The list holds helpers for all fourteen events, so the connection
							// point is released only when no handler for any event remains.
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								// Clearing both fields is what makes the next add call Init again
								// instead of using a released connection point.
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							// Only the first match is removed. If the same delegate was added
							// twice, one remove takes out one helper and the other stays advised.
							// If nothing matches, nothing changes.
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///RepeatedControlLoaded event.
		/// </summary>
		public event DDataRepeaterEvents_RepeatedControlLoadedEventHandler RepeatedControlLoaded
		{
			//Adds handler to RepeatedControlLoaded event.
			add
			{
				// Same steps as the RepeatedControlUnload accessors, differing only in the
				// delegate field. All fourteen pairs rely on the shared list and connection point,
				// so they must change together.
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_RepeatedControlLoadedDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from RepeatedControlLoaded event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_RepeatedControlLoadedDelegate !=null && pSink.m_RepeatedControlLoadedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///DataUpdate event.
		/// </summary>
		public event DDataRepeaterEvents_DataUpdateEventHandler DataUpdate
		{
			//Adds handler to DataUpdate event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_DataUpdateDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from DataUpdate event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_DataUpdateDelegate !=null && pSink.m_DataUpdateDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///CurrentRecordChanged event.
		/// </summary>
		public event DDataRepeaterEvents_CurrentRecordChangedEventHandler CurrentRecordChanged
		{
			//Adds handler to CurrentRecordChanged event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_CurrentRecordChangedDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from CurrentRecordChanged event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_CurrentRecordChangedDelegate !=null && pSink.m_CurrentRecordChangedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///VisibleRecordsChanged event.
		/// </summary>
		public event DDataRepeaterEvents_VisibleRecordsChangedEventHandler VisibleRecordsChanged
		{
			//Adds handler to VisibleRecordsChanged event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_VisibleRecordsChangedDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from VisibleRecordsChanged event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_VisibleRecordsChangedDelegate !=null && pSink.m_VisibleRecordsChangedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///ActiveRowChanged event.
		/// </summary>
		public event DDataRepeaterEvents_ActiveRowChangedEventHandler ActiveRowChanged
		{
			//Adds handler to ActiveRowChanged event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_ActiveRowChangedDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from ActiveRowChanged event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_ActiveRowChangedDelegate !=null && pSink.m_ActiveRowChangedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///MouseUp event.
		/// </summary>
		public event DDataRepeaterEvents_MouseUpEventHandler MouseUp
		{
			//Adds handler to MouseUp event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_MouseUpDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from MouseUp event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_MouseUpDelegate !=null && pSink.m_MouseUpDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///MouseMove event.
		/// </summary>
		public event DDataRepeaterEvents_MouseMoveEventHandler MouseMove
		{
			//Adds handler to MouseMove event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_MouseMoveDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from MouseMove event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_MouseMoveDelegate !=null && pSink.m_MouseMoveDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///MouseDown event.
		/// </summary>
		public event DDataRepeaterEvents_MouseDownEventHandler MouseDown
		{
			//Adds handler to MouseDown event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_MouseDownDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from MouseDown event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_MouseDownDelegate !=null && pSink.m_MouseDownDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///KeyPress event.
		/// </summary>
		public event DDataRepeaterEvents_KeyPressEventHandler KeyPress
		{
			//Adds handler to KeyPress event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_KeyPressDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from KeyPress event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_KeyPressDelegate !=null && pSink.m_KeyPressDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///KeyUp event.
		/// </summary>
		public event DDataRepeaterEvents_KeyUpEventHandler KeyUp
		{
			//Adds handler to KeyUp event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_KeyUpDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from KeyUp event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_KeyUpDelegate !=null && pSink.m_KeyUpDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///KeyDown event.
		/// </summary>
		public event DDataRepeaterEvents_KeyDownEventHandler KeyDown
		{
			//Adds handler to KeyDown event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_KeyDownDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from KeyDown event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_KeyDownDelegate !=null && pSink.m_KeyDownDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///DblClick event.
		/// </summary>
		public event DDataRepeaterEvents_DblClickEventHandler DblClick
		{
			//Adds handler to DblClick event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_DblClickDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from DblClick event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_DblClickDelegate !=null && pSink.m_DblClickDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
		/// <summary>
		///Click event.
		/// </summary>
		public event DDataRepeaterEvents_ClickEventHandler Click
		{
			//Adds handler to Click event.
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint==null)
					{
						Init();
					}
					DDataRepeaterEvents_SinkHelper pSink=new DDataRepeaterEvents_SinkHelper();
					int cookie;
					m_ConnectionPoint.Advise(pSink, out cookie);
					pSink.m_dwCookie=cookie;
					pSink.m_ClickDelegate=value;
					m_aEventSinkHelpers.Add(pSink);
				}
				finally{Monitor.Exit(this);}
			}
			//Removes handler from Click event.
			remove
			{
				Monitor.Enter(this);
				try
				{
					int Count = m_aEventSinkHelpers==null ? 0 : m_aEventSinkHelpers.Count;
					for (int i=0;i<Count;++i)
					{
						DDataRepeaterEvents_SinkHelper pSink=(DDataRepeaterEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_ClickDelegate !=null && pSink.m_ClickDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (Count==1)
							{
								//last helper was removed - release all.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint=null;
								m_aEventSinkHelpers=null;
							}
							break;
						}
	
					}
				}
				finally{Monitor.Exit(this);}
			}
		}
 
        /// <summary>
        /// Only the container is stored here. No connection point is looked up until the first
        /// handler is added.
        /// </summary>
        public DDataRepeaterEvents_EventProvider(Object ContainerObject)
        {
            // The cast throws InvalidCastException if ContainerObject does not implement
            // UCOMIConnectionPointContainer.
            m_ConnectionPointContainer=(UCOMIConnectionPointContainer)ContainerObject;
        }

        public  void Dispose()
        {
           // Unadvises every helper still advised and releases the connection point, as the
           // last remove does.
           Monitor.Enter(this);
           try
           {
               if (m_ConnectionPoint!=null)
               {
                   foreach (DDataRepeaterEvents_SinkHelper pSink in m_aEventSinkHelpers)
                       m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
                   Marshal.ReleaseComObject(m_ConnectionPoint);
                   m_ConnectionPoint=null;
                   m_aEventSinkHelpers=null;
               }
           }
           finally{Monitor.Exit(this);}
           GC.SuppressFinalize(this);
        }

    };
    
	/// <summary>
    ///Enumeration DataRepeaterLib.AppearanceConstants translated from Microsoft MSDataRepeaterLib type library.
	///Member of MSDataRepeaterLib.DDataRepeater
    /// </summary>
	[System.Runtime.InteropServices.GuidAttribute("FC821375-D17B-11D0-A319-00AA00688B10")]
	public enum AppearanceConstants : int
	{
		//Flat
		drpFlat=0,
		//3D
		drp3D=1,
	};
	
	/// <summary>
    ///Enumeration DataRepeaterLib.BorderStyleConstants translated from Microsoft MSDataRepeaterLib type library.
	///Member of MSDataRepeaterLib.DDataRepeater
    /// </summary>
	[System.Runtime.InteropServices.GuidAttribute("FC821376-D17B-11D0-A319-00AA00688B10")]
	public enum BorderStyleConstants : int
	{
		//None
		drpNoBorder=0,
		//FixedSingle
		drpFixedSingle=1,
	};
	
	/// <summary>
    ///Enumeration DataRepeaterLib.CaptionStyleConstants translated from Microsoft MSDataRepeaterLib type library.
	///Member of MSDataRepeaterLib.DDataRepeater
    /// </summary>
	[System.Runtime.InteropServices.GuidAttribute("6B7168B0-D2E6-11D0-A31A-00AA00688B10")]
	public enum CaptionStyleConstants : int
	{
		//NoCaption
		drpNoCaption=0,
		//LeftAligned
		drpLeftAligned=1,
		//RightAligned
		drpRightAligned=2,
		//Centered
		drpCentered=3,
	};

}
