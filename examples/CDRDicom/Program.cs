// What a caller of the imaging server does: start it, listen for acquired images, open a patient's exam.
using System;
using CDRDicom;

static class Program
{
    [STAThread]
    static void Main()
    {
        try
        {
            Application app = new Application();
            app.OnAcquireImage += image => Console.WriteLine("Image acquired: " + image);
            ExamDocument exam = (ExamDocument)app.CreateExamDocument();
            Console.WriteLine("Patient loaded: " + exam.LoadPatient("Doe", "John", "12345"));
            app.Quit();
        }
        catch (Exception ex)
        {
            Console.WriteLine("The CDRDicom server is missing here (no COM): " + ex.GetType().Name + ": " + ex.Message);
        }
    }
}
