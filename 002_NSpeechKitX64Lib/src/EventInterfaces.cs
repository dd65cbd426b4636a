/*
 * Declares the COM event contract for three event sources: audio, TTS and SR. Each source has an
 * IDispatch sink interface whose Guid identifies its connection point on the engine. It also has
 * delegate types that mirror the sink methods one to one, and an _Event interface of add_ and
 * remove_ pairs taking those delegates. The ComEventInterface attribute on each _Event interface
 * links it to its sink and to the provider class created on the event source.
 */
namespace NSpeechKitX64Lib {
    using System.Runtime.InteropServices;

    /// <summary>
    /// Sink interfaces the event sources call on every advised sink. Each Guid is the interface id
    /// its provider asks the container's FindConnectionPoint for.
    /// </summary>
    [Guid("7c13da63-89d4-464e-abc7-8249fa52c03c"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _INChantAudioEvents {
        void ClientHasEvent();
    }

    [Guid("9e48ae37-28c2-4821-a83b-7f7fce5a343b"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _INChantTTSEvents {
        void ClientHasEvent();
    }

    [Guid("e82bea6d-a6af-4844-81ea-800ef643e906"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _INChantSREvents {
        void ClientHasEvent();
        void ClientCommandTableEvent(string Path, int Cookie);
        /// <summary>
        /// The second parameter is named CommandTableCookie, yet Engine.Raise passes the same
        /// cookie to both SR methods.
        /// </summary>
        void ClientFocusControlEvent(string Path, int CommandTableCookie);
    }

    public delegate void _INChantAudioEvents_ClientHasEventEventHandler();
    public delegate void _INChantTTSEvents_ClientHasEventEventHandler();
    public delegate void _INChantSREvents_ClientHasEventEventHandler();
    /// <summary>
    /// Each delegate's parameters match its sink method's; the SR test checks that the path and
    /// cookie reach the handler unchanged.
    /// </summary>
    public delegate void _INChantSREvents_ClientCommandTableEventEventHandler(string Path, int Cookie);
    public delegate void _INChantSREvents_ClientFocusControlEventEventHandler(string Path, int CommandTableCookie);

    /// <summary>
    /// Event interfaces: add and remove subscribe a delegate. The attribute names the sink interface
    /// and the provider class that the runtime creates on the event source.
    /// </summary>
    [ComEventInterface(typeof(_INChantAudioEvents), typeof(_INChantAudioEvents_EventProvider))]
    public interface _INChantAudioEvents_Event {
        void add_ClientHasEvent(_INChantAudioEvents_ClientHasEventEventHandler Delegate);
        void remove_ClientHasEvent(_INChantAudioEvents_ClientHasEventEventHandler Delegate);
    }

    [ComEventInterface(typeof(_INChantTTSEvents), typeof(_INChantTTSEvents_EventProvider))]
    public interface _INChantTTSEvents_Event {
        void add_ClientHasEvent(_INChantTTSEvents_ClientHasEventEventHandler Delegate);
        void remove_ClientHasEvent(_INChantTTSEvents_ClientHasEventEventHandler Delegate);
    }

    /// <summary>
    /// The three SR events share one sink interface and so one connection point; a command handler
    /// and a focus handler each add their own sink there, as the test counts two.
    /// </summary>
    [ComEventInterface(typeof(_INChantSREvents), typeof(_INChantSREvents_EventProvider))]
    public interface _INChantSREvents_Event {
        void add_ClientHasEvent(_INChantSREvents_ClientHasEventEventHandler Delegate);
        void remove_ClientHasEvent(_INChantSREvents_ClientHasEventEventHandler Delegate);
        void add_ClientCommandTableEvent(_INChantSREvents_ClientCommandTableEventEventHandler Delegate);
        void remove_ClientCommandTableEvent(_INChantSREvents_ClientCommandTableEventEventHandler Delegate);
        void add_ClientFocusControlEvent(_INChantSREvents_ClientFocusControlEventEventHandler Delegate);
        void remove_ClientFocusControlEvent(_INChantSREvents_ClientFocusControlEventEventHandler Delegate);
    }
}
