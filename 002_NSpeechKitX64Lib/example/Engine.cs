// Stand-in for the speech engine's event source: a managed connection point container with one
// point per sink interface; Raise calls ClientHasEvent and the SR events on every advised sink.
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using NSpeechKitX64Lib;

public class Engine : IConnectionPointContainer {
    /// <summary>
    /// Keyed by the sink interface's Guid, the riid a provider passes to FindConnectionPoint; the
    /// constructor fills exactly three points.
    /// </summary>
    public readonly Dictionary<Guid, Point> Points = new Dictionary<Guid, Point>();
    /// <summary>
    /// Counts FindConnectionPoint calls so the tests can see when a provider looks a point up
    /// again.
    /// </summary>
    public int Finds;

    public Engine() {
        foreach (Type t in new[] { typeof(_INChantAudioEvents), typeof(_INChantTTSEvents), typeof(_INChantSREvents) })
            Points[t.GUID] = new Point(this, t.GUID);
    }

    // The COM runtime's part: create the provider named by the event interface's attribute on this source.
    public T Events<T>() {
        ComEventInterfaceAttribute a = typeof(T).GetCustomAttribute<ComEventInterfaceAttribute>();
        // The engine is the provider's single constructor argument, the container it later asks
        // for points.
        return (T)Activator.CreateInstance(a.EventProvider, this);
    }

    public void Raise(string path, int cookie) {
        // Every point is raised; Point.Raise then picks methods by each sink's interface type.
        foreach (Point p in Points.Values) p.Raise(path, cookie);
    }

    /// <summary>
    /// Finds is bumped before the indexer, so an unknown Guid still counts before
    /// KeyNotFoundException is thrown.
    /// </summary>
    public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { Finds++; ppCP = Points[riid]; }
    public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
}

public class Point : IConnectionPoint {
    public readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();
    readonly Engine owner;
    readonly Guid iid;
    int lastCookie;

    public Point(Engine owner, Guid iid) { this.owner = owner; this.iid = iid; }

    public void Raise(string path, int cookie) {
        // Iterating a copy lets a sink unadvise during its callback without the Dictionary
        // throwing InvalidOperationException.
        foreach (object s in new List<object>(Sinks.Values)) {
            if (s is _INChantAudioEvents a) a.ClientHasEvent();
            if (s is _INChantTTSEvents t) t.ClientHasEvent();
            if (s is _INChantSREvents r) {
                r.ClientHasEvent();
                r.ClientCommandTableEvent(path, cookie);
                r.ClientFocusControlEvent(path, cookie);
            }
        }
    }

    /// <summary>
    /// Cookies start at 1 and grow with each advise, so one point hands out a distinct cookie per
    /// sink.
    /// </summary>
    public void Advise(object pUnkSink, out int pdwCookie) => Sinks[pdwCookie = ++lastCookie] = pUnkSink;
    /// <summary>
    /// Dictionary.Remove returns false for an unknown or already removed cookie, so a repeated
    /// Unadvise does nothing.
    /// </summary>
    public void Unadvise(int dwCookie) => Sinks.Remove(dwCookie);
    public void GetConnectionInterface(out Guid pIID) => pIID = iid;
    public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => ppCPC = owner;
    public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
}
