/*
 * Tests for the AxdxVU3 wrapper, checking it against the _dxVU3 control it hosts. Most tests first
 * create the wrapper's handle, then set or call members on one side and read them from the other,
 * so a member that forwards wrongly fails a comparison. Events are recorded in order and compared
 * as one sequence, which also shows they stop after Dispose. Other tests raise the events through
 * the multicaster with no control present, and call every remove accessor of the event providers
 * through reflection.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using AxDXVUMeter3;
using DXVUMeter3;
using Xunit;
using AxHost = AxHostStandIn.AxHost;

public class AxdxVU3Tests
{
    /// <summary>
    /// A new AxdxVU3 whose handle is created, and the control it hosts.
    /// </summary>
    private static _dxVU3 Hosted(out AxdxVU3 ax)
    {
        ax = new AxdxVU3();
        // Until the control is created, every member throws InvalidActiveXStateException, as the
        // first test checks.
        ax.CreateControl();
        // The cast expects the hosted control to be the wrapper's first child.
        return (_dxVU3)ax.Controls[0];
    }

    [Fact]
    public void BeforeTheControlExistsMembersThrowNamingThemselves()
    {
        AxdxVU3 ax = new AxdxVU3();
        // The message has to name both the kind of access and the member, for example "PropertyGet
        // FileName".
        Assert.Contains("PropertyGet FileName", Assert.Throws<AxHost.InvalidActiveXStateException>(() => ax.FileName).Message);
        Assert.Contains("PropertySet FileName", Assert.Throws<AxHost.InvalidActiveXStateException>(() => ax.FileName = "a.wav").Message);
        Assert.Contains("MethodInvoke StartVU", Assert.Throws<AxHost.InvalidActiveXStateException>(() => ax.StartVU()).Message);
    }

    [Fact]
    public void PropertiesAndGettersForwardToTheControl()
    {
        AxdxVU3 ax;
        _dxVU3 vu = Hosted(out ax);
        ax.FileName = "a.wav";
        ax.SoundDriver = 3;
        ax.Calibration = 1.5f;
        ax.DrawGrid = true;
        // The values are written through the wrapper and read straight from the control, so this
        // checks that the setters forward.
        Assert.Equal(new object[] { "a.wav", 3, 1.5f, true }, new object[] { vu.FileName, vu.SoundDriver, vu.Calibration, vu.DrawGrid });
        double pos = 1.25;
        // These are set through the control's by-reference setters so the wrapper's getters are
        // compared against values that were set, not only defaults.
        vu.set_PlayBackPos(ref pos);
        string background = "back.bmp";
        vu.set_Background(ref background);
        // The wrapper exposes the control's State as CtlState.
        Assert.Equal(
            new object[] { vu.FileName, vu.SoundDriver, vu.Calibration, vu.DrawGrid, vu.PlayBackDuration, vu.Version, vu.State, vu.SoundDriversCount, vu.NumVUs, vu.Background, vu.EnableRendering, vu.Style, vu.Quality, vu.Orientation, vu.PlayBackPos, vu.get_SoundDriverName(0), vu.get_SoundDriverType(0), vu.get_SoundDriverDescription(0) },
            new object[] { ax.FileName, ax.SoundDriver, ax.Calibration, ax.DrawGrid, ax.PlayBackDuration, ax.Version, ax.CtlState, ax.SoundDriversCount, ax.get_NumVUs(), ax.get_Background(), ax.get_EnableRendering(), ax.get_Style(), ax.get_Quality(), ax.get_Orientation(), ax.get_PlayBackPos(), ax.get_SoundDriverName(0), ax.get_SoundDriverType(0), ax.get_SoundDriverDescription(0) });
        // The control holds the colors as numbers, and the wrapper has to return the same values
        // converted by ColorTranslator.FromOle.
        Assert.Equal(
            new[] { vu.YellowON, vu.YellowOFF, vu.GreenON, vu.GreenOFF, vu.RedON, vu.RedOFF, vu.BackgroundColor }.Select(c => ColorTranslator.FromOle((int)c)),
            new[] { ax.get_YellowON(), ax.get_YellowOFF(), ax.get_GreenON(), ax.get_GreenOFF(), ax.get_RedON(), ax.get_RedOFF(), ax.get_BackgroundColor() });
        ReturnTimeFormatConstants format = ReturnTimeFormatConstants.rtfcFull;
        Assert.Equal(vu.get_SavedTime(ref format), ax.get_SavedTime(ref format));
    }

    [Fact]
    public void MethodsForwardAndTheControlsEventsArriveUntilDisposed()
    {
        AxdxVU3 ax;
        _dxVU3 vu = Hosted(out ax);
        List<string> seen = new List<string>();
        // Anything other than the wrapper as sender is recorded as "other sender" and breaks the
        // expected sequence.
        ax.StateChanged += (sender, e) => seen.Add(sender == ax ? e.newState.ToString() : "other sender");
        ax.PeakValues += (sender, e) => seen.Add("PeakValues");
        ax.SavedBytes += (sender, e) => seen.Add("SavedBytes");
        ax.Error += (sender, e) => seen.Add("Error " + e.number);
        // GetTempFileName creates the file, so the later StartRecording without overwrite finds it
        // already there.
        ax.FileName = Path.GetTempFileName();
        int seconds = 0;
        bool overwrite = true;
        ax.StartVU();
        ax.StartRecording(ref seconds, ref overwrite);
        ax.StopRecording();
        ax.StartPlaying();
        ax.PlayBackPause();
        ax.StopPlaying();
        overwrite = false;
        ax.StartRecording(ref seconds, ref overwrite);
        ax.StopVU();
        QualityConstants quality = QualityConstants.qc44S08;
        vu.set_Quality(ref quality);
        // The last assertion expects this call to leave the control's Quality different from
        // qc44S08, which was set just before.
        ax.GetFileQuality();
        ax.Dispose();
        // After Dispose, this StartVU must not reach the handlers, so nothing appears after
        // StopVU's scIdle.
        vu.StartVU();
        File.Delete(ax.FileName);
        // Error 58 comes from the non-overwriting StartRecording and takes the place of a state
        // change.
        Assert.Equal(new[] { "scRunning", "PeakValues", "scSaving", "scStopSaving", "SavedBytes", "scRunning", "scPlaying", "scRunning", "scStopPlaying", "scRunning", "Error 58", "scIdle" }, seen);
        Assert.NotEqual(quality, vu.Quality);
    }

    [Fact]
    public void MulticasterRaisesEachEventAndWritesBackWhatHandlersChange()
    {
        AxdxVU3 ax = new AxdxVU3();
        // The multicaster raises the wrapper's events directly, so this test never creates a
        // handle.
        AxdxVU3EventMulticaster multicaster = new AxdxVU3EventMulticaster(ax);
        ax.MouseUpEvent += (sender, e) => { e.button = 1; e.shift = 2; e.x = 3; e.y = 4; };
        ax.MouseMoveEvent += (sender, e) => { e.button = 1; e.shift = 2; e.x = 3; e.y = 4; };
        ax.MouseDownEvent += (sender, e) => { e.button = 1; e.shift = 2; e.x = 3; e.y = 4; };
        int clicks = 0;
        ax.ClickEvent += (sender, e) => clicks += 1;
        ax.DblClick += (sender, e) => clicks += 10;
        Array values = new int[1], replaced = new int[2];
        ax.PeakValues += (sender, e) => { e.values = replaced; e.fromPos = 5; e.toPos = 6; };
        ax.StateChanged += (sender, e) => e.newState = StateConstants.scPlaying;
        ax.Error += (sender, e) => { e.number = 7; e.message = "changed"; };
        ax.SavedBytes += (sender, e) => e.bytes = 8;
        // Using array elements as the by-reference arguments lets one assertion check all three
        // mouse events.
        short[] buttons = new short[6];
        float[] xy = new float[6];
        multicaster.MouseUp(ref buttons[0], ref buttons[1], ref xy[0], ref xy[1]);
        multicaster.MouseMove(ref buttons[2], ref buttons[3], ref xy[2], ref xy[3]);
        multicaster.MouseDown(ref buttons[4], ref buttons[5], ref xy[4], ref xy[5]);
        multicaster.Click();
        multicaster.DblClick();
        int fromPos = 0, toPos = 0, number = 0;
        multicaster.PeakValues(ref values, ref fromPos, ref toPos);
        StateConstants state = StateConstants.scIdle;
        multicaster.StateChanged(ref state);
        string message = "error";
        multicaster.Error(ref number, ref message);
        double bytes = 0;
        multicaster.SavedBytes(ref bytes);
        Assert.Equal(new short[] { 1, 2, 1, 2, 1, 2 }, buttons);
        Assert.Equal(new float[] { 3, 4, 3, 4, 3, 4 }, xy);
        // Click adds 1 and DblClick adds 10, so 2 or 20 would show both events going to one
        // handler.
        Assert.Equal(11, clicks);
        // Bytes is a double, so the expected value has to be 8.0; a boxed int 8 would not be
        // equal.
        Assert.Equal(new object[] { replaced, 5, 6, StateConstants.scPlaying, 7, "changed", 8.0 }, new object[] { values, fromPos, toPos, state, number, message, bytes });
    }

    [Fact]
    public void RemovingAHandlerThatWasNeverAddedLeavesTheEventProvidersUnchanged()
    {
        // Each provider is looked up by its full name in the assembly of its event interface.
        foreach (Type provider in new[] { typeof(DXVUMeter.__dxVU_Event).Assembly.GetType("DXVUMeter.__dxVU_EventProvider"),
                                          typeof(__CMain_Event).Assembly.GetType("DXVUMeter3.__CMain_EventProvider"),
                                          typeof(__dxVU3_Event).Assembly.GetType("DXVUMeter3.__dxVU3_EventProvider") })
        {
            object events = Activator.CreateInstance(provider, new object[] { null });
            System.Reflection.MethodInfo[] removes = provider.GetMethods().Where(m => m.Name.StartsWith("remove_")).ToArray();
            // This keeps the loop from passing when it finds no remove_ methods.
            Assert.NotEmpty(removes);
            // Each accessor gets a null delegate that was never added, and the test passes only if
            // no call throws.
            foreach (System.Reflection.MethodInfo remove in removes)
                remove.Invoke(events, new object[] { null });
        }
    }
}
