/*
 * Checks __Application_EventProvider against a fake connection point. The provider is built over
 * Container, and handlers are added and removed through __Application_Event. The test records
 * which sinks are advised and unadvised and which handler each sink reaches. Cookies come from a
 * counter starting at 40, so the first Advise gives 41.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using DorvoTec;
using Xunit;

public class EventProviderTests
{
    /// <summary>A DorvoTec object's connection point for __Application, as COM would hand it over.</summary>
    private class Container : IConnectionPointContainer, IConnectionPoint
    {
        public readonly Dictionary<int, __Application> Sinks = new Dictionary<int, __Application>();
        public readonly List<int> Unadvised = new List<int>();
        private int lastCookie = 40;

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            // Fails the test if the provider asks for any connection point other than
            // __Application's.
            Assert.Equal(typeof(__Application).GUID, riid);
            ppCP = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            // The cast throws unless the provider's sink implements __Application, which lets the
            // test raise events by calling the sink directly.
            Sinks.Add(pdwCookie, (__Application)pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            Unadvised.Add(dwCookie);
            Sinks.Remove(dwCookie);
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotSupportedException(); }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotSupportedException(); }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
    }

    private static __Application_Event ProviderOver(Container container)
    {
        // Finds the provider type the way the runtime does, through the ComEventInterface
        // attribute, and passes the container to its constructor.
        var provider = typeof(__Application_Event).GetCustomAttribute<ComEventInterfaceAttribute>().EventProvider;
        return (__Application_Event)Activator.CreateInstance(provider, container);
    }

    [Fact]
    public void EachHandlerGetsItsOwnSinkUntilRemovedByItsCookie()
    {
        var container = new Container();
        var events = ProviderOver(container);
        var saved = new List<short>();
        var contactTypes = new List<short>();
        __Application_AfterSaveDocumentEventHandler onSave = iResult => saved.Add(iResult);
        __Application_BeforeContactSelectionEventHandler onContact = (short iType, ref short iSource) => { contactTypes.Add(iType); iSource = 7; };

        events.AfterSaveDocument += onSave;
        events.BeforeContactSelection += onContact;

        // Two handlers on two events give two sinks, 41 and 42, rather than one shared sink.
        Assert.Equal(new[] { 41, 42 }, container.Sinks.Keys);
        // Both sinks receive both calls, yet each list gains only one entry, so a sink calls only
        // the handler it was advised for.
        foreach (var sink in container.Sinks.Values)
        {
            sink.AfterSaveDocument(3);
            short source = 1;
            sink.BeforeContactSelection(2, ref source);
        }
        Assert.Equal(new short[] { 3 }, saved);
        Assert.Equal(new short[] { 2 }, contactTypes);

        // A delegate that was never added must unadvise nothing.
        events.AfterSaveDocument -= (__Application_AfterSaveDocumentEventHandler)(i => { });
        Assert.Empty(container.Unadvised);

        events.AfterSaveDocument -= onSave;
        // Cookie 41 belongs to onSave's sink; the contact sink at 42 stays advised.
        Assert.Equal(new[] { 41 }, container.Unadvised);
        var remaining = Assert.Single(container.Sinks).Value;
        remaining.AfterSaveDocument(4);
        short back = 1;
        remaining.BeforeContactSelection(5, ref back);
        Assert.Equal(new short[] { 3 }, saved);
        Assert.Equal(new short[] { 2, 5 }, contactTypes);
        Assert.Equal(7, back);
    }
}
