/*
 * Walks the engine through subscribe and unsubscribe rounds and prints what each raise reaches. It
 * first prints the sink and provider that each event interface's attribute names. It then gets one
 * provider per interface from engine.Events and adds two handlers to each. It raises once after
 * adding and again after each round of removals. A last line reports the FindConnectionPoint count
 * and the sinks still advised across all points.
 */
using System;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using NSpeechKitX64Lib;

static class Program {
    static void Main() {
        Engine engine = new Engine();
        foreach (Type t in new[] { typeof(_INChantAudioEvents_Event), typeof(_INChantTTSEvents_Event), typeof(_INChantSREvents_Event) }) {
            ComEventInterfaceAttribute a = t.GetCustomAttribute<ComEventInterfaceAttribute>();
            Console.WriteLine($"{t.Name}: sink {a.SourceInterface.Name}, provider {a.EventProvider.Name}");
        }
        _INChantAudioEvents_Event audio = engine.Events<_INChantAudioEvents_Event>();
        _INChantTTSEvents_Event tts = engine.Events<_INChantTTSEvents_Event>();
        _INChantSREvents_Event sr = engine.Events<_INChantSREvents_Event>();
        // Each handler only prints, so the lines under a raise show which handlers are still
        // subscribed.
        _INChantAudioEvents_ClientHasEventEventHandler audio1 = () => Console.WriteLine("  audio ClientHasEvent -> first"), audio2 = () => Console.WriteLine("  audio ClientHasEvent -> second");
        _INChantTTSEvents_ClientHasEventEventHandler tts1 = () => Console.WriteLine("  TTS ClientHasEvent -> first"), tts2 = () => Console.WriteLine("  TTS ClientHasEvent -> second");
        _INChantSREvents_ClientCommandTableEventEventHandler command = (p, c) => Console.WriteLine($"  SR ClientCommandTableEvent({p}, {c})");
        _INChantSREvents_ClientFocusControlEventEventHandler focus = (p, c) => Console.WriteLine($"  SR ClientFocusControlEvent({p}, {c})");

        audio.add_ClientHasEvent(audio1); audio.add_ClientHasEvent(audio2);
        tts.add_ClientHasEvent(tts1); tts.add_ClientHasEvent(tts2);
        // The SR provider gets one handler for each of two different events, not two handlers for
        // the same event.
        sr.add_ClientCommandTableEvent(command); sr.add_ClientFocusControlEvent(focus);
        Raise(engine, "two delegates added to each source", 1);

        // After these removals, audio2, tts2 and focus stay subscribed for the second raise.
        audio.remove_ClientHasEvent(audio1); tts.remove_ClientHasEvent(tts1); sr.remove_ClientCommandTableEvent(command);
        Raise(engine, "first delegates removed", 2);

        audio.remove_ClientHasEvent(audio2); tts.remove_ClientHasEvent(tts2); sr.remove_ClientFocusControlEvent(focus);
        Raise(engine, "all removed", 3);
        Console.WriteLine($"connection points looked up: {engine.Finds}, sinks left: {engine.Points.Values.Sum(p => p.Sinks.Count)}");
    }

    static void Raise(Engine engine, string what, int cookie) {
        Console.WriteLine($"raise ({what}):");
        // The verbatim string keeps the backslash literal; each round passes the same path and
        // only the cookie changes.
        engine.Raise(@"Menu\File", cookie);
    }
}
