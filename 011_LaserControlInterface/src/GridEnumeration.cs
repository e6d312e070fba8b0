/*
 * Finds the row and cell containers of a WPF DataGrid. When a container has not been generated
 * yet, it lays out and scrolls the grid, then asks again. GetCell searches the visual tree of the
 * row that GetRow returns.
 */
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Media;

namespace LaserControlInterface
{
    /// <summary>
    /// Finds the row and cell containers of a DataGrid by index; a row or cell that has not been
    /// generated yet is brought into view first. Returns null when there is none.
    /// </summary>
    public static class GridEnumeration
    {
        public static DataGridRow GetRow(DataGrid grid, int index)
        {
            // ContainerFromIndex gives null for an item whose row has not been generated, such as
            // a virtualized row that is out of view.
            DataGridRow row = (DataGridRow)grid.ItemContainerGenerator.ContainerFromIndex(index);
            // An index at or past the item count skips the retry and returns null.
            if (row == null && index < grid.Items.Count)
            {
                grid.UpdateLayout();
                grid.ScrollIntoView(grid.Items[index]);
                row = (DataGridRow)grid.ItemContainerGenerator.ContainerFromIndex(index);
            }
            return row;
        }

        public static DataGridCell GetCell(DataGrid grid, DataGridRow row, int column)
        {
            if (row == null)
            {
                return null;
            }
            DataGridCellsPresenter presenter = GetVisualChild<DataGridCellsPresenter>(row);
            if (presenter == null)
            {
                // The presenter can be missing until the row is realized. Scrolling to that row
                // and column gives it a chance to appear, and null is still returned if it does
                // not.
                grid.ScrollIntoView(row, grid.Columns[column]);
                presenter = GetVisualChild<DataGridCellsPresenter>(row);
            }
            return presenter == null ? null : (DataGridCell)presenter.ItemContainerGenerator.ContainerFromIndex(column);
        }

        /// <summary>
        /// Searches depth-first in child order and returns the first descendant of type T it meets.
        /// </summary>
        private static T GetVisualChild<T>(Visual parent) where T : Visual
        {
            for (int i = 0; i < VisualTreeHelper.GetChildrenCount(parent); i++)
            {
                Visual child = (Visual)VisualTreeHelper.GetChild(parent, i);
                T found = child as T ?? GetVisualChild<T>(child);
                if (found != null)
                {
                    return found;
                }
            }
            return null;
        }
    }
}
