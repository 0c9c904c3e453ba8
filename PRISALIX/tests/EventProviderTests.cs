/*
 * Tests the event provider for __SMTPSession against a fake connection point. The fake records the
 * interface id it is asked for, keeps each advised sink under a cookie counting up from 100, and
 * raises events by calling those sinks directly. Each test subscribes through the provider's
 * __SMTPSession_Event view. It then checks which handlers ran, by the strings they add to calls,
 * and how many sinks stay advised.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using Xunit;

namespace PRISALIX.Tests
{
	/// <summary>The test's own connection point: it keeps the advised sinks and raises events on them.</summary>
	class TestConnectionPoint : UCOMIConnectionPointContainer, UCOMIConnectionPoint
	{
		public Hashtable Sinks = new Hashtable();
		public Guid Asked;
		int nextCookie = 100;

		public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP) { Asked = riid; ppCP = this; }
		public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
		public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
		public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) { ppCPC = this; }
		public void EnumConnections(out UCOMIEnumConnections ppEnum) { throw new NotImplementedException(); }
		public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = nextCookie++; Sinks.Add(pdwCookie, pUnkSink); }
		public void Unadvise(int dwCookie)
		{
			// A cookie that was never given, or was already removed, throws, so a provider that
			// unadvises the same sink twice fails the test.
			if (!Sinks.ContainsKey(dwCookie)) throw new ArgumentException("not advised");
			Sinks.Remove(dwCookie);
		}

		public string RaiseError(short number, string description)
		{
			// description goes by ref through each sink in turn, so the caller gets back whatever
			// the last handler left.
			foreach (__SMTPSession sink in Sinks.Values) sink.ErrorSMTP(number, ref description);
			return description;
		}
		public void RaiseAll()
		{
			foreach (__SMTPSession sink in Sinks.Values) { sink.ConnectSMTP(); sink.SendSMTP(); sink.CloseSMTP(); }
		}
	}

	public class EventProviderTests
	{
		readonly TestConnectionPoint cp = new TestConnectionPoint();
		readonly __SMTPSession_EventProvider provider;
		readonly __SMTPSession_Event events;
		readonly ArrayList calls = new ArrayList();

		public EventProviderTests()
		{
			provider = new __SMTPSession_EventProvider(cp);
			events = provider;
		}

		void OnConnect() { calls.Add("connect"); }
		void OnSend() { calls.Add("send"); }
		void OnClose() { calls.Add("close"); }

		[Fact]
		public void EachSinkHandsItsEventOnlyToItsOwnDelegate()
		{
			events.ConnectSMTP += OnConnect;
			events.SendSMTP += OnSend;
			events.CloseSMTP += OnClose;
			// Subscribing makes the provider ask the container for the connection point of this
			// interface id.
			Assert.Equal(new Guid("A34B63B9-8FD8-4004-BED1-4E6E587B5175"), cp.Asked);

			cp.RaiseAll();

			// The Hashtable gives its sinks in no set order, so the calls are sorted before
			// comparing.
			calls.Sort();
			Assert.Equal(new object[] { "close", "connect", "send" }, calls.ToArray());
		}

		[Fact]
		public void ErrorDescriptionComesBackAsTheHandlerChangedIt()
		{
			short seen = 0;
			events.ErrorSMTP += delegate(short number, ref string description) { seen = number; description = description + " (handled)"; };

			Assert.Equal("no server (handled)", cp.RaiseError(42, "no server"));
			Assert.Equal(42, seen);
		}

		[Fact]
		public void EachAddAdvisesItsOwnSinkAndRemoveUnadvisesOnlyTheMatchingOne()
		{
			events.SendSMTP += OnSend;
			events.SendSMTP += OnClose;
			events.CloseSMTP += OnClose;
			Assert.Equal(3, cp.Sinks.Count);

			// This is a new delegate equal to one added earlier. Removing it must drop only the
			// sink that wraps OnClose on SendSMTP. Removing OnConnect, which was never added, must
			// unadvise nothing, so the 3 sinks become 2.
			events.SendSMTP -= new __SMTPSession_SendSMTPEventHandler(OnClose);
			events.ConnectSMTP -= OnConnect;

			Assert.Equal(2, cp.Sinks.Count);
			cp.RaiseAll();
			calls.Sort();
			Assert.Equal(new object[] { "close", "send" }, calls.ToArray());
		}

		[Fact]
		public void DisposeUnadvisesWhatIsLeft()
		{
			events.ConnectSMTP += OnConnect;
			events.CloseSMTP += OnClose;

			provider.Dispose();

			Assert.Empty(cp.Sinks);
			cp.RaiseAll();
			Assert.Empty(calls);
		}
	}
}
