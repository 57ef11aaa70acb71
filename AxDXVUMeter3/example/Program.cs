// Hosts AxdxVU3 on a form and drives it, printing the state changes and events that each call
// raises through AxdxVU3's own events. The window stays open for the seconds given (default 2).
using System;
using System.Drawing;
using System.IO;
using System.Threading;
using System.Windows.Forms;
using AxDXVUMeter3;

/// <summary>
/// Windows Forms hosting of an ActiveX control needs the single-threaded apartment, which STAThread
/// gives the main thread.
/// </summary>
static class Program
{
    [STAThread]
    static void Main(string[] args)
    {
        Form form = new Form { Text = "AxdxVU3", ClientSize = new Size(160, 240) };
        AxdxVU3 meter = new AxdxVU3 { Dock = DockStyle.Fill };
        form.Controls.Add(meter);
        // The handlers are attached before the form is shown, so the events raised by every call
        // in the Shown handler get printed.
        meter.StateChanged += (sender, e) => Console.WriteLine("StateChanged " + e.newState);
        meter.PeakValues += (sender, e) => Console.WriteLine("PeakValues " + e.values.Length + " values, positions " + e.fromPos + " to " + e.toPos);
        meter.SavedBytes += (sender, e) => Console.WriteLine("SavedBytes " + e.bytes);
        meter.Error += (sender, e) => Console.WriteLine("Error " + e.number + " " + e.message);
        // The calls run in Shown because the control's handle exists by then; the tests show that
        // its members throw InvalidActiveXStateException before the control is created.
        form.Shown += delegate
        {
            Console.WriteLine("Version " + meter.Version + ", driver " + meter.get_SoundDriverName(0) + ", " + meter.get_NumVUs() + " VUs");
            meter.FileName = Path.Combine(Path.GetTempPath(), "axdxvu3-example.wav");
            meter.DrawGrid = true;
            // Both values are passed by reference to StartRecording, so they have to be variables
            // rather than literals.
            int seconds = 0;
            bool overwrite = true;
            Console.WriteLine("> StartVU");
            meter.StartVU();
            Console.WriteLine("> StartRecording to " + meter.FileName);
            meter.StartRecording(ref seconds, ref overwrite);
            // This blocks the UI thread, so the recording runs for about half a second before it
            // is stopped.
            Thread.Sleep(500);
            Console.WriteLine("> StopRecording");
            meter.StopRecording();
            Console.WriteLine("> StartPlaying");
            meter.StartPlaying(false);
            Console.WriteLine("PlayBackDuration " + meter.PlayBackDuration.ToString("0.00") + " s");
            Console.WriteLine("> PlayBackPause");
            meter.PlayBackPause();
            Console.WriteLine("> StopPlaying");
            meter.StopPlaying();
            // The first recording has already created the file, and the tests expect this call to
            // raise Error 58 rather than a state change.
            Console.WriteLine("> StartRecording again, not to overwrite");
            overwrite = false;
            meter.StartRecording(ref seconds, ref overwrite);
            // The first argument is read as seconds and multiplied by 1000, so "5" gives 5000 ms
            // and no argument gives 2000 ms; a non-numeric argument makes int.Parse throw.
            System.Windows.Forms.Timer close = new System.Windows.Forms.Timer { Interval = 1000 * (args.Length > 0 ? int.Parse(args[0]) : 2) };
            close.Tick += delegate
            {
                // The timer is stopped first so that Tick runs only once.
                close.Stop();
                Console.WriteLine("> StopVU");
                meter.StopVU();
                form.Close();
            };
            close.Start();
        };
        // Run returns only after the Tick handler closes the form.
        Application.Run(form);
    }
}
