/*
 * Checks, for each event provider, how delegate subscriptions map to sinks on the engine's
 * connection points. One shared routine drives two handlers through adding, a repeated remove and
 * re-adding. After each step it raises and asserts on the handler hit counts, the point's sink
 * count and the engine's lookup count. The SR test runs it twice, once with a command and a focus
 * handler and once with two ClientHasEvent handlers.
 */
using System;
using NSpeechKitX64Lib;
using Xunit;

public class ProviderTests {
    // add(i) and remove(i) subscribe handler i, which counts its calls in hits[i].
    static void AddAndRemove(Engine e, Type sink, Action<int> add, Action<int> remove, int[] hits) {
        Point p = e.Points[sink.GUID];
        // Removing before anything was added must not look up a point, so Finds stays 0.
        remove(0);
        Assert.Equal(0, e.Finds);
        add(0); add(1);
        Assert.Equal(2, p.Sinks.Count);
        e.Raise("x", 7);
        Assert.Equal(new[] { 1, 1 }, hits);
        remove(0);
        Assert.Single(p.Sinks);
        e.Raise("x", 7);
        Assert.Equal(new[] { 1, 2 }, hits);
        // Removing handler 0 a second time is a no-op, so one sink stays.
        remove(0);
        Assert.Single(p.Sinks);
        remove(1);
        Assert.Empty(p.Sinks);
        e.Raise("x", 7);
        Assert.Equal(new[] { 1, 2 }, hits);
        // All adds and removes so far cost one lookup, even after the point emptied.
        Assert.Equal(1, e.Finds);
        add(1);
        // Adding after every handler was removed makes the provider look the point up again.
        Assert.Equal(2, e.Finds);
        e.Raise("x", 7);
        Assert.Equal(new[] { 1, 3 }, hits);
    }

    [Fact]
    public void Audio() {
        Engine e = new Engine();
        _INChantAudioEvents_Event ev = e.Events<_INChantAudioEvents_Event>();
        int[] hits = new int[2];
        _INChantAudioEvents_ClientHasEventEventHandler[] d = { () => hits[0]++, () => hits[1]++ };
        AddAndRemove(e, typeof(_INChantAudioEvents), i => ev.add_ClientHasEvent(d[i]), i => ev.remove_ClientHasEvent(d[i]), hits);
    }

    [Fact]
    public void Tts() {
        Engine e = new Engine();
        _INChantTTSEvents_Event ev = e.Events<_INChantTTSEvents_Event>();
        int[] hits = new int[2];
        _INChantTTSEvents_ClientHasEventEventHandler[] d = { () => hits[0]++, () => hits[1]++ };
        AddAndRemove(e, typeof(_INChantTTSEvents), i => ev.add_ClientHasEvent(d[i]), i => ev.remove_ClientHasEvent(d[i]), hits);
    }

    // The three SR kinds share one point: it stays while a handler of another kind remains.
    [Fact]
    public void SpeechRecognition() {
        Engine e = new Engine();
        _INChantSREvents_Event ev = e.Events<_INChantSREvents_Event>();
        int[] hits = new int[2];
        // Adding 100 instead of 1 on a wrong path or cookie makes a bad argument break the exact
        // counts asserted.
        _INChantSREvents_ClientCommandTableEventEventHandler command = (p, c) => hits[0] += p == "x" && c == 7 ? 1 : 100;
        _INChantSREvents_ClientFocusControlEventEventHandler focus = (p, c) => hits[1] += p == "x" && c == 7 ? 1 : 100;
        AddAndRemove(e, typeof(_INChantSREvents), i => { if (i == 0) ev.add_ClientCommandTableEvent(command); else ev.add_ClientFocusControlEvent(focus); },
            i => { if (i == 0) ev.remove_ClientCommandTableEvent(command); else ev.remove_ClientFocusControlEvent(focus); }, hits);

        e = new Engine();
        ev = e.Events<_INChantSREvents_Event>();
        hits = new int[2];
        _INChantSREvents_ClientHasEventEventHandler[] d = { () => hits[0]++, () => hits[1]++ };
        AddAndRemove(e, typeof(_INChantSREvents), i => ev.add_ClientHasEvent(d[i]), i => ev.remove_ClientHasEvent(d[i]), hits);
    }
}
