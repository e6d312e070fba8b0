using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using LaserSimulator;
using Xunit;

/// <summary>
/// The LaserSimulator tool's saved configuration: read back when the tool
/// starts again, and used by FiberView's simulation of that model, through the one store in
/// FiberView's SimulationData folder.
/// </summary>
public class LaserSimulatorConfigTests
{
    const BindingFlags Any = BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Instance | BindingFlags.Static;
    static readonly Assembly Tool = typeof(SimLaser).Assembly;

    // Starts the tool as its Program does and hands its window to the action once it is up.
    static void RunTool(Action<Form> action)
    {
        EventHandler idle = null;
        idle = (s, e) =>
        {
            Application.Idle -= idle;
            Form window = Application.OpenForms.Cast<Form>().Last(f => f is SimLaserConfig);
            action(window);
            window.Close();
        };
        Application.Idle += idle;
        Tool.GetType("LaserSimulator.Program").GetMethod("Main", Any).Invoke(null, null);
        Application.SetCompatibleTextRenderingDefault(true);
    }

    static DataGridViewCell Serial(Form window)
    {
        return ((DataGridView)window.Controls.Find("dgSimData", true)[0]).Rows[0].Cells["SerialNumber"];
    }

    [Fact]
    public void SavedConfigurationIsReadBackAtStartAndBySimulation()
    {
        string store = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "FiberViewGroup", "FiberView", "SimulationData", "LaserSimulator.xml");
        string before = File.Exists(store) ? File.ReadAllText(store) : null;
        object settings = Tool.GetType("LaserSimulator.Properties.Settings").GetProperty("Default", Any).GetValue(null);
        Action reload = () => settings.GetType().GetMethod("Reload").Invoke(settings, null);
        Timer answer = new Timer { Interval = 200 };
        answer.Tick += (s, e) => Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name == "MessageBoxForm").ToList()
            .ForEach(f => f.Controls.OfType<Button>().First().PerformClick());
        try
        {
            File.Delete(store);
            reload();
            answer.Start();
            RunTool(window =>
            {
                Assert.Equal("6570052", Serial(window).Value);
                Serial(window).Value = "SIM-SAVED";
                ((ToolStripItem)window.GetType().GetField("tsSaveConfig", Any).GetValue(window)).PerformClick();
            });
            Assert.Contains("SIM-SAVED", File.ReadAllText(store));
            // A new start of the tool, and FiberView's simulation of the model, read the store.
            reload();
            RunTool(window => Assert.Equal("SIM-SAVED", Serial(window).Value));
            byte[] config = SimLaserTests.Send(new SimLaser("Cased"), 0x21, 1, 1);
            Assert.Equal("SIM-SAVED", Encoding.ASCII.GetString(config, 21, 16).TrimEnd('\0'));
        }
        finally
        {
            answer.Stop();
            if (before == null) File.Delete(store); else File.WriteAllText(store, before);
            reload();
        }
    }
}
