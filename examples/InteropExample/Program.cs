// Runs the three interop libraries against the connection-point stand-in, which plays the
// ActiveX control: the event providers, their sinks, the AxSCom multicaster and AxSCom's guard.
using System;
using System.Windows.Forms;
using ConnectionPoints;
using ecGraphOcx;
using SCOMLib;

static class Program
{
    /// <summary>
    /// Counts failed checks; Main turns any nonzero count into exit code 1.
    /// </summary>
    static int failed;
    /// <summary>
    /// Each handler appends a word here, so one string records which handlers ran and in what
    /// order. It is cleared before each firing that a check inspects.
    /// </summary>
    static string log = "";

    /// <summary>
    /// Prints ok or FAIL with the description and counts the failure instead of throwing, so every
    /// later check still runs.
    /// </summary>
    static void Check(string what, bool ok)
    {
        Console.WriteLine((ok ? "ok    " : "FAIL  ") + what);
        if (!ok) failed++;
    }

    // The providers are internal: on Windows the runtime makes them when a handler is added to
    // the COM object; here they are made by name over the stand-in.
    static T Provider<T>(string name, object container) =>
        (T)Activator.CreateInstance(typeof(T).Assembly.GetType(name), container);

    /// <summary>
    /// Runs three sections in turn, each over its own container: the SCOMLib provider, the ecGraph
    /// provider, and then the AxSCom multicaster and property guard.
    /// </summary>
    static int Main()
    {
        // SCOMLib: _DSComEvents_EventProvider over the control's _DSComEvents connection point.
        var scom = new ConnectionPointContainer(typeof(_DSComEvents));
        ConnectionPoint cp = scom[typeof(_DSComEvents)];
        // The container is the provider's constructor argument. Sinks are advised on scom's
        // _DSComEvents connection point, and the checks read their number from cp.Count.
        var ev = Provider<_DSComEvents_Event>("SCOMLib._DSComEvents_EventProvider", scom);
        // Kept in a variable so the same delegate instance can be removed later.
        _DSComEvents_OnModemEventHandler modem = (a, t) => log += "modem" + a + t + " ";
        ev.add_OnComm(() => log += "comm ");
        ev.add_OnModem(modem);
        ev.add_OnFileInfo((a, d) => log += "file" + a + d + " ");
        // Writes through the ref parameter: the first firing passes "x" in and leaves data as
        // "reply", which the next firing then logs.
        ev.add_OnDataPacket((short a, ref object d) => { log += "packet" + a + d + " "; d = "reply"; });
        ev.add_OnConnect((a, t) => log += "connect" + a + t + " ");
        object data = "x";
        // Fires each of the five events once, in this order, on every advised sink. Because data
        // is captured, its ref update outlives the call.
        Action fireScom = () => cp.Fire<_DSComEvents>(s =>
        {
            s.OnComm(); s.OnModem(1, 2); s.OnFileInfo(3, 4); s.OnDataPacket(5, ref data); s.OnConnect(6, 7);
        });
        fireScom();
        // There is one sink per added handler, so five adds give Count 5, and each event reaches
        // only the handler of its own type.
        Check("SCOMLib: 5 sinks advised, each event runs only its handler: " + log,
            cp.Count == 5 && log == "comm modem12 file34 packet5x connect67 ");
        Check("SCOMLib: OnDataPacket hands the handler's value back: " + data, (string)data == "reply");
        ev.remove_OnModem(modem);
        // Removing the same handler a second time leaves the count at 4 and throws nothing, as the
        // next check shows.
        ev.remove_OnModem(modem);
        log = "";
        fireScom();
        Check("SCOMLib: OnModem removed (twice), one sink unadvised: " + log,
            cp.Count == 4 && log == "comm file34 packet5reply connect67 ");
        ((IDisposable)ev).Dispose();
        log = "";
        fireScom();
        // After Dispose nothing is advised, so firing calls no handler and log stays empty.
        Check("SCOMLib: Dispose unadvises every sink: " + cp.Count + " left, calls: " + log, cp.Count == 0 && log == "");

        // ecGraphOcx: __ecGraph_EventProvider over the chart's __ecGraph connection point.
        var chart = new ConnectionPointContainer(typeof(__ecGraph));
        ConnectionPoint gcp = chart[typeof(__ecGraph)];
        var gev = Provider<__ecGraph_Event>("ecGraphOcx.__ecGraph_EventProvider", chart);
        // Kept in a variable for the later remove_DblClick.
        __ecGraph_DblClickEventHandler dbl = (ref double x, ref double y) => log += "dbl ";
        gev.add_Click((ref double x, ref double y) => { log += "click "; x += 1; y += 2; });
        gev.add_DblClick(dbl);
        gev.add_MouseMove((ref double x, ref double y) => { log += "move "; x *= 10; });
        gev.add_KeyPress((ref short k, ref double x, ref double y) => { log += "key "; k = 65; });
        gev.add_NewGraphInFront(() => log += "front ");
        gev.add_GraphScaleChanged(() => log += "scale ");
        gev.add_GraphPositionChanged(() => log += "position ");
        gev.add_LegendPositionChanged(() => log += "legend ");
        gev.add_ErrorMsg((ref string src, ref string desc) => { log += "error:" + src + " "; desc = "seen"; });
        // Traced through one firing: Click makes gx 2 and gy 3, DblClick changes nothing, and
        // MouseMove makes gx 20. KeyPress sets key to 65 and ErrorMsg sets description to "seen",
        // which are the values the check below expects.
        double gx = 1, gy = 1;
        short key = 0;
        string source = "ocx", description = "";
        Action fireGraph = () => gcp.Fire<__ecGraph>(s =>
        {
            s.Click(ref gx, ref gy); s.DblClick(ref gx, ref gy); s.MouseMove(ref gx, ref gy);
            s.KeyPress(ref key, ref gx, ref gy); s.NewGraphInFront(); s.GraphScaleChanged();
            s.GraphPositionChanged(); s.LegendPositionChanged(); s.ErrorMsg(ref source, ref description);
        });
        log = "";
        fireGraph();
        Check("ecGraph: 9 sinks advised, each event runs only its handler: " + log,
            gcp.Count == 9 && log == "click dbl move key front scale position legend error:ocx ");
        Check($"ecGraph: ref values handed back: X={gx} Y={gy} key={key} desc={description}",
            gx == 20 && gy == 3 && key == 65 && description == "seen");
        // Removing one of the nine sinks leaves Count at 8 and drops "dbl" from the log.
        gev.remove_DblClick(dbl);
        log = "";
        fireGraph();
        Check("ecGraph: DblClick removed: " + log,
            gcp.Count == 8 && log == "click move key front scale position legend error:ocx ");
        ((IDisposable)gev).Dispose();
        Check("ecGraph: Dispose unadvises every sink: " + gcp.Count + " left", gcp.Count == 0);

        // AxSCOMLib: the multicaster is the sink AxSCom advises; it raises the AxSCom events.
        var ax = new AxSCOMLib.AxSCom();
        // The multicaster built over ax is advised directly on a fresh _DSComEvents point, and the
        // five events are then fired at it as in the SCOMLib section.
        var axcp = new ConnectionPointContainer(typeof(_DSComEvents))[typeof(_DSComEvents)];
        axcp.Advise(new AxSCOMLib.AxSComEventMulticaster(ax), out int cookie);
        log = "";
        // Each handler logs whether the sender is ax, so the expected log has True before every
        // event.
        ax.OnComm += (s, e) => log += (s == ax) + " comm ";
        ax.OnModem += (s, e) => log += (s == ax) + " modem" + e.action + e.timeLeft + " ";
        ax.OnFileInfo += (s, e) => log += (s == ax) + " file" + e.action + e.data + " ";
        // Setting e.data here is what makes data 42 after firing, as checked below.
        ax.OnDataPacket += (s, e) => { log += (s == ax) + " packet" + e.action + e.data + " "; e.data = 42; };
        ax.OnConnect += (s, e) => log += (s == ax) + " connect" + e.action + e.timeLeft + " ";
        data = "x";
        axcp.Fire<_DSComEvents>(s =>
        {
            s.OnComm(); s.OnModem(1, 2); s.OnFileInfo(3, 4); s.OnDataPacket(5, ref data); s.OnConnect(6, 7);
        });
        Check("AxSCom: events raised with the control as sender: " + log,
            log == "True comm True modem12 True file34 True packet5x True connect67 ");
        Check("AxSCom: e.data copied back to the control: " + data, data is int i && i == 42);
        try
        {
            // ax has no created control, so reading CommPort is expected to throw; if it returns
            // instead, this Check records a failure.
            Check("AxSCom: CommPort read without a control throws: " + ax.CommPort, false);
        }
        catch (AxHost.InvalidActiveXStateException e)
        {
            Check("AxSCom: CommPort read without a control throws " + e.GetType().Name, true);
        }
        Console.WriteLine(failed == 0 ? "All checks passed." : failed + " check(s) failed.");
        // Returns exit code 0 only when every check passed.
        return failed == 0 ? 0 : 1;
    }
}
