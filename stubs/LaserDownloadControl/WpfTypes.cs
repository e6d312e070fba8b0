// Stands in for the three WPF types that frmStart names (Mono has no WPF, and a form with a
// field of a WPF type does not load): System.Windows.Forms.Integration.ElementHost, the panel
// that hosts the download control, and System.Windows.RoutedEventArgs and
// System.Windows.Controls.TabItem, the argument types of frmStart's handlers of that control's
// events. Here they are plain WinForms types.
using System.Windows.Forms;

namespace System.Windows
{
    public class RoutedEventArgs : EventArgs
    {
    }

    public delegate void RoutedEventHandler(object sender, RoutedEventArgs e);
}

namespace System.Windows.Controls
{
    /// <summary>A tab of the download control; Header is the tab's caption.</summary>
    public class TabItem : TabPage
    {
        public object Header
        {
            get { return Text; }
            set { Text = Convert.ToString(value); }
        }
    }
}

namespace System.Windows.Forms.Integration
{
    /// <summary>Hosts one control, Child, filling the host.</summary>
    public class ElementHost : Panel
    {
        private Control child;

        public Control Child
        {
            get { return child; }
            set
            {
                if (child != null) Controls.Remove(child);
                child = value;
                if (child != null)
                {
                    child.Dock = DockStyle.Fill;
                    Controls.Add(child);
                }
            }
        }
    }
}
