using System.Windows.Forms;

namespace quameVik.CoreFoundation
{
    public static partial class Helper
    {
        /// <summary>
        /// Opens the program's forms: as a dialog when asked, else beside the others.
        /// </summary>
        public static class AirBaseWorker
        {
            public static void ShowForm(Form frm, bool blnShowDialog)
            {
                if (blnShowDialog)
                {
                    frm.ShowDialog();
                }
                else
                {
                    frm.Show();
                }
            }
        }
    }
}
