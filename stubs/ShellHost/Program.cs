// Stand-in for the part Windows Explorer plays with the shell extension OneCryptCtxExplorer.dll:
// it loads the DLL, gives the context-menu server the selected paths, shows nothing but clicks the
// chosen item of the menu the server builds, or asks the icon handler for an icon of a size.
// The password dialog is a real window for a person; for scripted runs the host fills it from
// SHELLHOST_PASSWORD and clicks Continue, as a user would.
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using SharpShell.Attributes;
using SharpShell.SharpContextMenu;
using SharpShell.SharpIconHandler;

namespace ShellHost
{
    internal static class Program
    {
        private static readonly string[] Items = { "encrypt", "decrypt", "decryptandopen", "open" };

        [STAThread]
        private static int Main(string[] args)
        {
            int item = args.Length > 1 ? Array.IndexOf(Items, args[0]) : -1;
            if (!(item >= 0 || (args.Length == 3 && args[0] == "icon")))
            {
                Console.Error.WriteLine("usage: ShellHost encrypt|decrypt|decryptandopen|open <paths...>\n" +
                                        "       ShellHost icon <size> <file.ocpt>");
                return 2;
            }
            var dll = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OneCryptCtxExplorer.dll"));
            if (item < 0)
                return ShowIcon(dll, uint.Parse(args[1]), args[2]);

            var server = (SharpContextMenu)Activator.CreateInstance(dll.GetType("onecrypt.OneCryptContextMenu", true));
            server.SelectedItemPaths = args.Skip(1).Select(Path.GetFullPath).ToArray();
            if (!server.HostCanShowMenu())
            {
                Console.WriteLine("the server shows no menu for these items");
                return 1;
            }
            var root = (ToolStripMenuItem)server.HostCreateMenu().Items[0];
            var menuItem = root.DropDownItems[item];
            string password = Environment.GetEnvironmentVariable("SHELLHOST_PASSWORD");
            if (password != null)
                AnswerPasswordDialog(password);
            Console.WriteLine("click: " + root.Text + " > " + menuItem.Text);
            menuItem.PerformClick();
            return 0;
        }

        // Explorer asks the icon handler registered for the file's extension.
        private static int ShowIcon(Assembly dll, uint size, string file)
        {
            var type = dll.GetType("onecrypt.OneCryptIconHandler", true);
            bool associated = type.GetCustomAttributes(typeof(COMServerAssociationAttribute), false)
                .Cast<COMServerAssociationAttribute>()
                .Any(a => a.Associations.Contains(Path.GetExtension(file), StringComparer.OrdinalIgnoreCase));
            if (!associated)
            {
                Console.WriteLine("no icon handler for " + Path.GetExtension(file));
                return 1;
            }
            var handler = (SharpIconHandler)Activator.CreateInstance(type);
            Icon icon = handler.HostGetIcon(size <= 16, size);
            Console.WriteLine("icon " + icon.Width + "x" + icon.Height);
            return 0;
        }

        // Once the modal password dialog is up, type the password into its boxes and click Continue.
        private static void AnswerPasswordDialog(string password)
        {
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                var dialog = Application.OpenForms.Cast<Form>()
                    .FirstOrDefault(f => f.Name == "frmCtxMenuDecrypt" && f.Visible);
                if (dialog == null)
                    return;
                timer.Stop();
                dialog.Controls["txtPassDecrypt"].Text = password;
                dialog.Controls["txtPwdConfirm"].Text = password;
                ((Button)dialog.Controls["btnContinue"]).PerformClick();
            };
            timer.Start();
        }
    }
}
