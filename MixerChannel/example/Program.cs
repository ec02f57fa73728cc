using System;
using System.Drawing;
using System.Windows.Forms;
using MixerChannel;

// Puts one ChanStripInput on a form and reports its MuteClick event (click the strip's mute
// button, just above the name box) in a label and on the console.
static class Program
{
    [STAThread]
    static void Main()
    {
        var form = new Form { Text = "ChanStripInput example", ClientSize = new Size(240, 380) };
        var strip = new ChanStripInput { Location = new Point(6, 6) };
        var log = new Label { Location = new Point(64, 8), Size = new Size(170, 40), Text = "Click MUTE" };
        strip.MuteClick += (index, muted) =>
        {
            log.Text = "MuteClick: muted = " + muted;
            Console.WriteLine(log.Text);
        };
        form.Controls.Add(strip);
        form.Controls.Add(log);
        Application.Run(form);
    }
}
