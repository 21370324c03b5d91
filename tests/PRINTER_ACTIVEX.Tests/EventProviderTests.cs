/*
 * Tests drive the cPrinter event provider against a live component, created by ProgID and wrapped
 * in a container that counts connection-point lookups. Each test adds and removes Error handlers
 * and then triggers Error through the component. It then checks how often each handler ran and how
 * often the point was looked up. The counters and container live in the test instance, so every
 * test starts from zero.
 */
using System;
using System.Runtime.InteropServices.ComTypes;
using Microsoft.VisualBasic;
using PRINTER_ACTIVEX;
using Xunit;

namespace PRINTER_ACTIVEX.Tests
{
	/// <summary>
	/// The interop's own event plumbing against the component's connection point. The component
	/// raises Error for a printer name it does not know.
	/// </summary>
	public class EventProviderTests
	{
		/// <summary>The component's container, counting how often its connection point is looked up.</summary>
		private sealed class CountingContainer : IConnectionPointContainer
		{
			/// <summary>
			/// Late-bound creation by ProgID through the Visual Basic runtime.
			/// </summary>
			internal readonly object Component = Interaction.CreateObject("PRINTER_ACTIVEX.cPrinter");

			internal int Lookups;

			public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
			{
				// Counted before forwarding, so a lookup that throws still counts.
				this.Lookups++;
				((IConnectionPointContainer)this.Component).FindConnectionPoint(ref riid, out ppCP);
			}

			public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
			{
				// Never reached by these tests; calling it throws.
				throw new NotImplementedException();
			}
		}

		private readonly CountingContainer container = new CountingContainer();

		private int first;

		private int second;

		private void First(string message, int number)
		{
			this.first++;
		}

		private void Second(string message, int number)
		{
			this.second++;
		}

		/// <summary>
		/// Goes through the component's own interface, so Error reaches whichever sinks are advised
		/// at that moment.
		/// </summary>
		private void RaiseError()
		{
			((cPrinter___v0)this.container.Component).SelectPrinter("no such printer");
		}

		[Fact]
		public void FirstAddLooksThePointUpAndEachHandlerGetsASinkOfItsOwn()
		{
			__cPrinter_Event events = new __cPrinter_EventProvider(this.container);
			events.Error += this.First;
			events.Error += this.First;
			events.Error += this.Second;

			this.RaiseError();

			// Three adds but one lookup: the point is found on the first add and kept while sinks
			// remain.
			Assert.Equal(1, this.container.Lookups);
			// First was added twice, so two sinks each call it once.
			Assert.Equal(2, this.first);
			Assert.Equal(1, this.second);
		}

		[Fact]
		public void RemoveUnadvisesOnlyTheFirstSinkWhoseHandlerMatches()
		{
			__cPrinter_Event events = new __cPrinter_EventProvider(this.container);
			events.Error += this.First;
			events.Error += this.Second;
			events.Error += this.First;

			// Removes one of the two First sinks; the other First sink and Second stay advised.
			events.Error -= this.First;
			this.RaiseError();

			Assert.Equal(1, this.first);
			Assert.Equal(1, this.second);
		}

		[Fact]
		public void RemovingTheLastReleasesThePointAndTheNextAddLooksItUpAgain()
		{
			__cPrinter_Event events = new __cPrinter_EventProvider(this.container);
			events.Error += this.First;
			events.Error -= this.First;
			this.RaiseError();
			Assert.Equal(0, this.first);

			events.Error += this.First;
			this.RaiseError();

			// The second lookup shows the point was dropped when the last sink went.
			Assert.Equal(2, this.container.Lookups);
			Assert.Equal(1, this.first);
		}

		[Fact]
		public void RemoveWithNothingAddedTouchesNothing()
		{
			__cPrinter_Event events = new __cPrinter_EventProvider(this.container);

			events.Error -= this.First;

			Assert.Equal(0, this.container.Lookups);
		}

		[Fact]
		public void DisposeUnadvisesEverySink()
		{
			__cPrinter_EventProvider provider = new __cPrinter_EventProvider(this.container);
			((__cPrinter_Event)provider).Error += this.First;
			((__cPrinter_Event)provider).Error += this.Second;

			provider.Dispose();
			this.RaiseError();

			Assert.Equal(0, this.first + this.second);
		}

		[Fact]
		public void SinkDropsTheEventsItHasNoHandlerFor()
		{
			__cPrinter_SinkHelper sink = new __cPrinter_SinkHelper();
			sink.m_ErrorDelegate = this.First;

			// No delegates are set for these two events, so only the Error call counts.
			sink.StatusPrinter("ready");
			sink.StatusJob("printed");
			sink.Error("failed", 1);

			Assert.Equal(1, this.first);
		}
	}
}
