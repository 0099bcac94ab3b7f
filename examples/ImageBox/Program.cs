// What a form's code does with the ImageBox wrapper: host it, subscribe to OnAcquireFinish, scan.
using System;
using System.Windows.Forms;
using AxcsXImage;

class Program
{
    [STAThread]
    static void Main()
    {
        var form = new Form();
        var imageBox = new AxImageBox();
        imageBox.OnAcquireFinish += (s, e) => Console.WriteLine("OnAcquireFinish: scan done");
        form.Controls.Add(imageBox);
        Console.WriteLine("Subscribed to OnAcquireFinish; calling Acquire");
        try
        {
            imageBox.Acquire();
        }
        catch (AxHost.InvalidActiveXStateException ex)
        {
            Console.WriteLine("No ImageBox control attached here, so Acquire threw: " + ex);
        }
    }
}
