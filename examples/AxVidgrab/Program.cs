// What a form's code does with the video grabber control: place it, handle OnLog and
// OnFrameProgress2, start the preview.
using System;
using System.Windows.Forms;
using AxVidgrab_NET;

static class Program
{
    [STAThread]
    static void Main()
    {
        using (var form = new Form())
        {
            var grabber = new AxVideoGrabberNET();
            ((System.ComponentModel.ISupportInitialize)grabber).BeginInit();
            form.Controls.Add(grabber);
            ((System.ComponentModel.ISupportInitialize)grabber).EndInit();
            grabber.OnLog += (s, e) => Console.WriteLine("OnLog " + e.logType + " " + e.severity + ": " + e.infoMsg);
            grabber.OnFrameProgress2 += (s, e) => Console.WriteLine("OnFrameProgress2 frameInfo=" + e.frameInfo);
            Console.WriteLine("Subscribed to OnLog and OnFrameProgress2; starting the preview");
            try
            {
                Console.WriteLine("StartPreview returned " + grabber.StartPreview());
            }
            catch (AxHost.InvalidActiveXStateException ex)
            {
                Console.WriteLine("No video grabber control here (no ActiveX container under Mono): " + ex.Message);
            }
            // The calls the control makes on its event sink while it previews.
            Console.WriteLine("Feeding the control's callbacks through the event sink:");
            var sink = new AxVideoGrabberNETEventMulticaster(grabber);
            sink.OnLog(0, "info", "preview started");
            sink.OnFrameProgress2(25);
        }
    }
}
