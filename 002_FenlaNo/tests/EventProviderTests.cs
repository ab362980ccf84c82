/*
 * Exercises the internal event provider by reflection, with the test class itself acting as both
 * the COM connection-point container and the connection point it hands out. Init must ask the
 * container for the events interface's GUID. Two sink helpers with cookies 4 and 9 are then put
 * straight into the provider's private list, and Dispose must unadvise each cookie in list order.
 * A second Dispose must unadvise nothing more.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices.ComTypes;
using FenlaNo;
using Xunit;

namespace FenlaNo.Tests
{
    // The provider is internal and nothing in the program creates it: it is reached here as a
    // generated event provider is, through its constructor, Init and Dispose.
    public class EventProviderTests : IConnectionPointContainer, IConnectionPoint
    {
        /// <summary>
        /// The interface ID that Init passed to FindConnectionPoint.
        /// </summary>
        Guid asked;
        readonly List<int> unadvised = new List<int>();

        [Fact]
        public void InitFindsTheEventsConnectionPointAndDisposeUnadvisesEachSink()
        {
            Assembly interop = typeof(_DPelreroDriverCmd).Assembly;
            Type providerType = interop.GetType("FenlaNo._DPelreroDriverCmdEvents_EventProvider");
            // The constructor takes the container; Init is non-public, so it is invoked by
            // reflection.
            IDisposable provider = (IDisposable)Activator.CreateInstance(providerType, this);
            providerType.GetMethod("Init", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(provider, null);
            Assert.Equal(typeof(_DPelreroDriverCmdEvents).GUID, asked);

            IList sinks = (IList)providerType.GetField("m_aEventSinkHelpers", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(provider);
            foreach (int cookie in new[] { 4, 9 })
            {
                // The helper's constructor isn't public, hence the true that lets Activator use
                // it.
                _DPelreroDriverCmdEvents_SinkHelper sink = (_DPelreroDriverCmdEvents_SinkHelper)Activator.CreateInstance(typeof(_DPelreroDriverCmdEvents_SinkHelper), true);
                sink.m_dwCookie = cookie;
                sinks.Add(sink);
            }
            provider.Dispose();
            Assert.Equal(new[] { 4, 9 }, unadvised);
            provider.Dispose();
            // The second Dispose finds the connection point already cleared, so nothing more is
            // unadvised and the count stays at 2.
            Assert.Equal(2, unadvised.Count);
        }

        void IConnectionPointContainer.FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            asked = riid;
            // Hands back this object as the connection point, so the provider's Unadvise calls
            // land in unadvised.
            ppCP = this;
        }

        void IConnectionPoint.Unadvise(int dwCookie)
        {
            unadvised.Add(dwCookie);
        }

        /// <summary>
        /// The remaining members throw, so any call to them fails the fact.
        /// </summary>
        void IConnectionPointContainer.EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
        void IConnectionPoint.GetConnectionInterface(out Guid pIID) { throw new NotSupportedException(); }
        void IConnectionPoint.GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotSupportedException(); }
        void IConnectionPoint.Advise(object pUnkSink, out int pdwCookie) { throw new NotSupportedException(); }
        void IConnectionPoint.EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
    }
}
