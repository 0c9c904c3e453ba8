/*
 * Exposes a COM SMTP session component to .NET. SMTPSessionClass is created through COM and offers
 * SendEmail plus four events: ConnectSMTP, SendSMTP, CloseSMTP and ErrorSMTP. Subscribing to one
 * of those events goes through __SMTPSession_Event to __SMTPSession_EventProvider. On first use,
 * the provider looks up a connection point on the component and advises a new
 * __SMTPSession_SinkHelper for each handler. The component then calls the sink's __SMTPSession
 * methods by DispId, and the sink forwards each call to the delegate it holds. Removing the last
 * handler of any event, or disposing the provider, unadvises the sinks and releases the connection
 * point, so a later subscription starts over.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace PRISALIX
{
	#region MultiCastDelegate(s)

	/// <summary>
	/// Number and Description come from the component. Description is a BSTR passed by reference,
	/// so a handler may replace the text.
	/// </summary>
	[ComVisible(false)]
	public delegate void __SMTPSession_ErrorSMTPEventHandler([In] short Number, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string Description);

	[ComVisible(false)]
	public delegate void __SMTPSession_CloseSMTPEventHandler();

	[ComVisible(false)]
	public delegate void __SMTPSession_SendSMTPEventHandler();

	[ComVisible(false)]
	public delegate void __SMTPSession_ConnectSMTPEventHandler();

	#endregion MultiCastDelegate(s)

	#region __SMTPSession_Event

	/// <summary>
	/// The component's event interface: a handler added here goes to __SMTPSession_EventProvider,
	/// which advises a sink on the component's __SMTPSession connection point.
	/// </summary>
	[ComEventInterface(typeof(__SMTPSession), typeof(__SMTPSession_EventProvider))]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ComVisible(false)]
	public interface __SMTPSession_Event
	{
		event __SMTPSession_ErrorSMTPEventHandler ErrorSMTP;
		event __SMTPSession_CloseSMTPEventHandler CloseSMTP;
		event __SMTPSession_SendSMTPEventHandler SendSMTP;
		event __SMTPSession_ConnectSMTPEventHandler ConnectSMTP;
	}

	#endregion

	#region __SMTPSession_SinkHelper

	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	public sealed class __SMTPSession_SinkHelper : __SMTPSession
	{
		/// <summary>
		/// Each sink holds at most one non-null delegate, set by the matching add_ method on the
		/// provider. The other three stay null, so calls for those events do nothing on this sink.
		/// </summary>
		public __SMTPSession_ErrorSMTPEventHandler m_ErrorSMTPDelegate;
		public __SMTPSession_CloseSMTPEventHandler m_CloseSMTPDelegate;
		public __SMTPSession_SendSMTPEventHandler m_SendSMTPDelegate;
		public __SMTPSession_ConnectSMTPEventHandler m_ConnectSMTPDelegate;
		/// <summary>
		/// Cookie returned by Advise. The provider hands it back to Unadvise when this sink's
		/// handler is removed or the provider is disposed.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// The Description string is marshalled in and out, so whatever a handler assigns to it is
		/// returned to the component.
		/// </summary>
		public void ErrorSMTP(short Number, ref string Description)
		{
			// The null check matters because every advised sink receives every event, including
			// sinks created for a different event.
			if (m_ErrorSMTPDelegate != null) m_ErrorSMTPDelegate( Number,  ref  Description );
		}

		public void CloseSMTP()
		{
			if (m_CloseSMTPDelegate != null) m_CloseSMTPDelegate( );
		}

		public void SendSMTP()
		{
			if (m_SendSMTPDelegate != null) m_SendSMTPDelegate( );
		}

		public void ConnectSMTP()
		{
			if (m_ConnectSMTPDelegate != null) m_ConnectSMTPDelegate( );
		}


		/// <summary>
		/// Only code in this assembly creates sinks. The cookie stays 0 until the provider stores
		/// the value from Advise.
		/// </summary>
		internal __SMTPSession_SinkHelper()
		{
			m_dwCookie = 0;
			m_ErrorSMTPDelegate = null;
			m_CloseSMTPDelegate = null;
			m_SendSMTPDelegate = null;
			m_ConnectSMTPDelegate = null;
		}
	}
	#endregion

	#region __SMTPSession_EventProvider

	/// <summary>
	/// Implements the event interface for one component. Each handler added becomes one advised
	/// sink, and all four events share a single sink list and connection point. Every add and
	/// remove runs under a lock on the provider.
	/// </summary>
	internal sealed class __SMTPSession_EventProvider : __SMTPSession_Event, IDisposable
	{

		/// <summary>
		/// Cast from the object passed to the constructor. It is only used to find the connection
		/// point.
		/// </summary>
		System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Sinks in subscription order, across all four events. This is null before the first add
		/// and again after the last removal.
		/// </summary>
		ArrayList m_aEventSinkHelpers;
		System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Called lazily by each add_ method, under the lock, whenever no connection point is held.
		/// If FindConnectionPoint throws, m_ConnectionPoint stays null and the next add tries
		/// again.
		/// </summary>
		void Init()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint pConnectionPoint = null;
			Guid CLSID_EventSource = new Guid(new byte[] { 0xB9, 0x63, 0x4B, 0xA3, 0xD8, 0x8F, 0x04, 0x40, 0xBE, 0xD1, 0x4E, 0x6E, 0x58, 0x7B, 0x51, 0x75 } );
			m_ConnectionPointContainer.FindConnectionPoint( ref CLSID_EventSource,out pConnectionPoint );
			m_ConnectionPoint = pConnectionPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		/// <summary>
		/// Adding the same delegate twice advises two sinks, so the component reaches it twice.
		/// </summary>
		public void add_ErrorSMTP(__SMTPSession_ErrorSMTPEventHandler Handler)
		{
			lock(this)
			{
				if ( m_ConnectionPoint == null ) Init();
				__SMTPSession_SinkHelper pSink = new __SMTPSession_SinkHelper();
				int cookie = 0;
  				// If Advise throws, the sink is never added to the list, so the list only holds
  				// advised sinks.
  				m_ConnectionPoint.Advise( pSink, out cookie );
				pSink.m_dwCookie = cookie;
				pSink.m_ErrorSMTPDelegate = Handler;
				m_aEventSinkHelpers.Add( pSink );
			}
		}

		/// <summary>
		/// Removes only the first sink whose delegate equals Handler, so a handler added twice
		/// needs two removals. An unmatched handler is ignored.
		/// </summary>
		public void remove_ErrorSMTP(__SMTPSession_ErrorSMTPEventHandler Handler)
		{
			lock(this)
			{
				// With no sink attached there is nothing to remove.
				if ( m_aEventSinkHelpers == null ) return;
				int size = m_aEventSinkHelpers.Count;
				for ( int index = 0; index < size;index++ )
				{
					__SMTPSession_SinkHelper pSink = (__SMTPSession_SinkHelper)(m_aEventSinkHelpers[index]);
					if ( pSink.m_ErrorSMTPDelegate != null && pSink.m_ErrorSMTPDelegate.Equals( Handler ) )
					{
						m_aEventSinkHelpers.RemoveAt( index );
						m_ConnectionPoint.Unadvise(pSink.m_dwCookie );
						// size is the count before removal. With size 1 the list is now empty, so
						// the connection point is released and both fields are nulled, letting the
						// next add call Init again. With size 3 the other two sinks, possibly for
						// other events, stay advised.
						if ( size <= 1 )
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						// Leaving the loop at once is required: after RemoveAt the list is shorter
						// than size, and after the release it is null.
						break;
					}
				}
			}
		}

		/// <summary>
		/// Same pattern as add_ErrorSMTP, storing the delegate in the sink's CloseSMTP slot.
		/// </summary>
		public void add_CloseSMTP(__SMTPSession_CloseSMTPEventHandler Handler)
		{
			lock(this)
			{
				if ( m_ConnectionPoint == null ) Init();
				__SMTPSession_SinkHelper pSink = new __SMTPSession_SinkHelper();
				int cookie = 0;
  				m_ConnectionPoint.Advise( pSink, out cookie );
				pSink.m_dwCookie = cookie;
				pSink.m_CloseSMTPDelegate = Handler;
				m_aEventSinkHelpers.Add( pSink );
			}
		}

		/// <summary>
		/// Same matching and release rules as remove_ErrorSMTP, checking only sinks that carry a
		/// CloseSMTP delegate.
		/// </summary>
		public void remove_CloseSMTP(__SMTPSession_CloseSMTPEventHandler Handler)
		{
			lock(this)
			{
				if ( m_aEventSinkHelpers == null ) return;
				int size = m_aEventSinkHelpers.Count;
				for ( int index = 0; index < size;index++ )
				{
					__SMTPSession_SinkHelper pSink = (__SMTPSession_SinkHelper)(m_aEventSinkHelpers[index]);
					if ( pSink.m_CloseSMTPDelegate != null && pSink.m_CloseSMTPDelegate.Equals( Handler ) )
					{
						m_aEventSinkHelpers.RemoveAt( index );
						m_ConnectionPoint.Unadvise(pSink.m_dwCookie );
						if ( size <= 1 )
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		/// <summary>
		/// Same pattern as add_ErrorSMTP, for SendSMTP.
		/// </summary>
		public void add_SendSMTP(__SMTPSession_SendSMTPEventHandler Handler)
		{
			lock(this)
			{
				if ( m_ConnectionPoint == null ) Init();
				__SMTPSession_SinkHelper pSink = new __SMTPSession_SinkHelper();
				int cookie = 0;
  				m_ConnectionPoint.Advise( pSink, out cookie );
				pSink.m_dwCookie = cookie;
				pSink.m_SendSMTPDelegate = Handler;
				m_aEventSinkHelpers.Add( pSink );
			}
		}

		/// <summary>
		/// Same rules as remove_ErrorSMTP, for SendSMTP sinks.
		/// </summary>
		public void remove_SendSMTP(__SMTPSession_SendSMTPEventHandler Handler)
		{
			lock(this)
			{
				if ( m_aEventSinkHelpers == null ) return;
				int size = m_aEventSinkHelpers.Count;
				for ( int index = 0; index < size;index++ )
				{
					__SMTPSession_SinkHelper pSink = (__SMTPSession_SinkHelper)(m_aEventSinkHelpers[index]);
					if ( pSink.m_SendSMTPDelegate != null && pSink.m_SendSMTPDelegate.Equals( Handler ) )
					{
						m_aEventSinkHelpers.RemoveAt( index );
						m_ConnectionPoint.Unadvise(pSink.m_dwCookie );
						if ( size <= 1 )
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		/// <summary>
		/// Same pattern as add_ErrorSMTP, for ConnectSMTP.
		/// </summary>
		public void add_ConnectSMTP(__SMTPSession_ConnectSMTPEventHandler Handler)
		{
			lock(this)
			{
				if ( m_ConnectionPoint == null ) Init();
				__SMTPSession_SinkHelper pSink = new __SMTPSession_SinkHelper();
				int cookie = 0;
  				m_ConnectionPoint.Advise( pSink, out cookie );
				pSink.m_dwCookie = cookie;
				pSink.m_ConnectSMTPDelegate = Handler;
				m_aEventSinkHelpers.Add( pSink );
			}
		}

		/// <summary>
		/// Same rules as remove_ErrorSMTP, for ConnectSMTP sinks.
		/// </summary>
		public void remove_ConnectSMTP(__SMTPSession_ConnectSMTPEventHandler Handler)
		{
			lock(this)
			{
				if ( m_aEventSinkHelpers == null ) return;
				int size = m_aEventSinkHelpers.Count;
				for ( int index = 0; index < size;index++ )
				{
					__SMTPSession_SinkHelper pSink = (__SMTPSession_SinkHelper)(m_aEventSinkHelpers[index]);
					if ( pSink.m_ConnectSMTPDelegate != null && pSink.m_ConnectSMTPDelegate.Equals( Handler ) )
					{
						m_aEventSinkHelpers.RemoveAt( index );
						m_ConnectionPoint.Unadvise(pSink.m_dwCookie );
						if ( size <= 1 )
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}


		/// <summary>
		/// ContainerObject must implement UCOMIConnectionPointContainer, or the cast throws
		/// InvalidCastException. No connection point is looked up until the first handler is added.
		/// </summary>
		public __SMTPSession_EventProvider( object ContainerObject)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)ContainerObject;
		}

		/// <summary>
		/// Explicit interface events route += and -= from callers to the add_ and remove_ methods
		/// above.
		/// </summary>
		event __SMTPSession_ErrorSMTPEventHandler __SMTPSession_Event.ErrorSMTP { add { add_ErrorSMTP(value); } remove { remove_ErrorSMTP(value); } }
		event __SMTPSession_CloseSMTPEventHandler __SMTPSession_Event.CloseSMTP { add { add_CloseSMTP(value); } remove { remove_CloseSMTP(value); } }
		event __SMTPSession_SendSMTPEventHandler __SMTPSession_Event.SendSMTP { add { add_SendSMTP(value); } remove { remove_SendSMTP(value); } }
		event __SMTPSession_ConnectSMTPEventHandler __SMTPSession_Event.ConnectSMTP { add { add_ConnectSMTP(value); } remove { remove_ConnectSMTP(value); } }

		/// <summary>
		/// Unadvises every sink still attached and releases the connection point. Dispose calls
		/// it; nothing here may throw.
		/// </summary>
		public void Finalize()
		{
			lock(this)
			{
				try
				{
					// With no connection point there are no sinks to unadvise; the finally block
					// still runs.
					if ( m_ConnectionPoint == null ) return;
					// Each remaining sink is unadvised by its cookie, whichever event it serves.
					foreach ( __SMTPSession_SinkHelper pSink in m_aEventSinkHelpers )
						m_ConnectionPoint.Unadvise( pSink.m_dwCookie );
					m_aEventSinkHelpers = null;
					Marshal.ReleaseComObject( m_ConnectionPoint );
				}
				catch ( Exception )
				{
				}
				finally
				{
					// Clearing the field in finally means later removals return early, and a later
					// add starts over.
					m_ConnectionPoint = null;
				}
			}
		}

		#region IDisposable Members

		/// <summary>
		/// Runs the cleanup, then tells the garbage collector not to finalize this object.
		/// </summary>
		public void Dispose()
		{
			Finalize();
			GC.SuppressFinalize( this );
		}

		#endregion
	}
	#endregion

	#region SMTPSessionClass Class
	/// <summary>
	/// A ComImport class: constructing it creates the component through COM by this Guid, and the
	/// runtime forwards the extern members to that object. ComSourceInterfaces names __SMTPSession
	/// as the event source, which together with __SMTPSession_Event routes += on these events to
	/// the event provider.
	/// </summary>
	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	[Guid("BB81FA79-DCD7-48A6-A710-A85BD5ED9640")]
	[ComSourceInterfaces("PRISALIX.__SMTPSession\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	public class SMTPSessionClass : _SMTPSession, SMTPSession,__SMTPSession_Event
	{
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		extern void _SMTPSession._VtblGap8();

		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		extern void _SMTPSession._VtblGap11();

		/// <summary>
		/// Called on the component through the _SMTPSession interface using this DispId.
		/// </summary>
		[DispId(1610809487)]
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		public virtual extern void SendEmail();

		public virtual extern event __SMTPSession_ErrorSMTPEventHandler ErrorSMTP;
		public virtual extern event __SMTPSession_CloseSMTPEventHandler CloseSMTP;
		public virtual extern event __SMTPSession_SendSMTPEventHandler SendSMTP;
		public virtual extern event __SMTPSession_ConnectSMTPEventHandler ConnectSMTP;

	}
	#endregion

	#region SMTPSession Interface
	/// <summary>
	/// Shares _SMTPSession's Guid and adds no members, so all calls use _SMTPSession's layout.
	/// </summary>
	[Guid("57506911-EDA2-4815-810B-7C55A685DA51")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface SMTPSession :_SMTPSession
	{
	}
	#endregion

	#region _SMTPSession Interface

	/// <summary>
	/// Dual interface: members are reached both by vtable slot and by DispId, so their order and
	/// ids must match the component.
	/// </summary>
	[Guid("57506911-EDA2-4815-810B-7C55A685DA51")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface _SMTPSession
	{
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		void _VtblGap8();
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		void _VtblGap11();
		[DispId(1610809487)]
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		void SendEmail();

	}

	/// <summary>
	/// Outgoing interface the sink implements. The component raises each event by calling the
	/// method with the matching DispId, so these ids must not change.
	/// </summary>
	[Guid("A34B63B9-8FD8-4004-BED1-4E6E587B5175")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface __SMTPSession
	{
		[DispId(1)]
		[MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void ConnectSMTP();

		[DispId(2)]
		[MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void SendSMTP();

		[DispId(3)]
		[MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void CloseSMTP();

		/// <summary>
		/// Description is marshalled as a BSTR in both directions, which is how a handler's change
		/// returns to the component.
		/// </summary>
		[DispId(4)]
		[MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void ErrorSMTP([In] short Number, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string Description);

	}

	#endregion

	#region encoding_type, enum
	/// <summary>
	/// Explicit values keep the numbers COM sees stable even if members are reordered.
	/// </summary>
	[Guid("86719053-5B41-49C2-B5C5-C47F8601BCCA")]
	public enum encoding_type
	{
		encBase64 = 0,
		enc7Bit = 1
	}
	#endregion
}
