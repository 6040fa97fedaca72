using System;
using System.Diagnostics;
using KeePass.Util;
using System.Windows.Forms;
namespace KeePassLib
{
    class test
    {
        public void testentry()
        {
            PwEntry entry = null;
            try
            {
                using (Form f = new Form())
                {
                    // The new form is handed in as the reference window, and the entry passed along is
                    // still null from its declaration.
                    AutoType.PerformIntoPreviousWindow(f, entry, null);
                }
            }
            catch(Exception ex)
            {
                // Every exception is logged to debug output and passed on to the caller.
                Debug.WriteLine(ex);
                throw;
            }
        }
    }
}
