using System;
using Newtonsoft.Json;

namespace LaserSimulator
{
    /// <summary>
    /// One simulated laser of the model named by the simulation list item: its Laser state, the
    /// SimLaserConfig window on that state (created hidden) and the comms object that answers
    /// FiberView's commands from it.
    /// </summary>
    public class SimLaser
    {
        Laser laser;
        SimLaserConfig simLaserConfig;
        public SimulationLaserComms SimLaserComms;

        public SimLaser(string laserConf)
        {
            laser = SavedLaser(laserConf);
            simLaserConfig = new SimLaserConfig(laserConf, laser);
            SimLaserComms = new SimulationLaserComms(laser);
        }

        /// <summary>
        /// The configuration saved for this model, under the key SimLaserConfig saves it to, or a
        /// new Laser when none is saved; a saved one carries ConfigSaved, so the window keeps it
        /// instead of applying the defaults.
        /// </summary>
        public static Laser SavedLaser(string laserConf)
        {
            string saved = SavedConfig(laserConf);
            return string.IsNullOrEmpty(saved) ? new Laser() : JsonConvert.DeserializeObject<Laser>(saved);
        }

        static string SavedConfig(string laserConf)
        {
            switch (laserConf)
            {
                case "Rack": return Properties.Settings.Default.savedSimRackLaser;
                case "Cabinet": return Properties.Settings.Default.savedSimCabinetLaser;
                case "QUBE2": return Properties.Settings.Default.savedSimQube2Laser;
                case "VHP QUBE2": return Properties.Settings.Default.savedSimVhpLaser;
                case "Cased": return Properties.Settings.Default.savedSimCasedLaser;
                case "200WAC": return Properties.Settings.Default.savedSimLpLaser;
            }
            return null;
        }
    }
}
