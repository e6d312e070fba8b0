using System;
using System.Windows.Forms;

namespace LaserSimulator
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            // The form takes the model name and the laser object to fill: the configuration saved
            // for that model, or a new one that gets the defaults. The name decides which defaults
            // apply and which setting is used when saving.
            Application.Run(new SimLaserConfig("Cased", SimLaser.SavedLaser("Cased")));
        }
    }
}
