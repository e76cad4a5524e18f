using System.Windows.Forms;

namespace QuaviNex
{
    public class ClsMsgBox
    {
        /// <summary>
        /// Shows a modal warning box. Only BackupHTML calls it, after its save dialog.
        /// </summary>
        public static void Alert(string text)
        {
            MessageBox.Show(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }
    }
}
