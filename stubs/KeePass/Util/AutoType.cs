// Stand-in for KeePass.Util.AutoType (KeePass): PerformIntoPreviousWindow expands an entry's
// keystroke sequence ({USERNAME}, {PASSWORD}, {SPACE}; other {KEY} codes such as {TAB} and {ENTER}
// in SendKeys syntax), steps away from the calling window (minimizes it) and types the keys with
// X11Keyboard into the window that then has the focus. Without a window manager (Xvfb) nothing
// takes the focus, so the stand-in gives it to the last opened other visible form of the program.
// A Mono window handles the keys once its message loop runs again.
using System;
using System.Text;
using System.Windows.Forms;
using KeePassLib;

namespace KeePass.Util
{
    public static class AutoType
    {
        /// <summary>Used when an entry has no sequence (as the program's own default).</summary>
        public const string DefaultSequence = "{USERNAME}{TAB}{PASSWORD}{ENTER}";

        /// <summary>
        /// Returns false when no window has the focus to type into.
        /// </summary>
        public static bool PerformIntoPreviousWindow(Form fCurrent, PwEntry pe, object pdContext)
        {
            if (pe == null) throw new ArgumentNullException("pe");
            string keys = ExpandSequence(pe);

            Form current = fCurrent ?? HotKeyManager.MainForm;
            if (current != null) current.WindowState = FormWindowState.Minimized;
            Application.DoEvents();

            // Without a window manager no window takes the focus: the last opened other form gets it
            Form previous = null;
            foreach (Form f in Application.OpenForms)
                if (f != current && f.Visible && f.WindowState != FormWindowState.Minimized) previous = f;
            if (previous != null && X11Keyboard.FocusIfNone(previous.Handle))
            {
                // Mono types into its own focused control: move it there as a window manager would
                previous.Activate();
                (previous.ActiveControl ?? previous).Focus();
                Application.DoEvents();
            }
            return X11Keyboard.Send(keys);
        }

        /// <summary>
        /// The sequence in SendKeys syntax; field values are escaped so they are typed as text.
        /// </summary>
        internal static string ExpandSequence(PwEntry pe)
        {
            string seq = string.IsNullOrEmpty(pe.AutoTypeSequence) ? DefaultSequence : pe.AutoTypeSequence;
            StringBuilder sb = new StringBuilder();
            int i = 0;
            while (i < seq.Length)
            {
                if (seq[i] != '{') { sb.Append(seq[i]); ++i; continue; }
                // Search from i + 2 so "{}}" is the escaped brace
                int end = seq.IndexOf('}', i + 2);
                if (end < 0) throw new FormatException("Auto-type sequence: '{' without '}' at " + i + ".");
                sb.Append(ExpandToken(seq.Substring(i + 1, end - i - 1), pe));
                i = end + 1;
            }
            return sb.ToString();
        }

        private static string ExpandToken(string token, PwEntry pe)
        {
            string name = token, count = null;
            int sp = token.IndexOf(' ');
            if (sp > 0) { name = token.Substring(0, sp); count = token.Substring(sp + 1).Trim(); }
            int times = 1;
            if (count != null && !int.TryParse(count, out times))
                throw new FormatException("Auto-type sequence: bad count in {" + token + "}.");

            switch (name.ToUpperInvariant())
            {
                case "USERNAME": return EscapeText(pe.Strings.ReadSafe("UserName"));
                case "PASSWORD": return EscapeText(pe.Strings.ReadSafe("Password"));
                case "SPACE": return new string(' ', times);
            }
            // Everything else is a SendKeys code ({TAB}, {ENTER}, {F1}, {+}, ...); X11Keyboard rejects
            // the ones it does not know.
            return "{" + token + "}";
        }

        private static string EscapeText(string text)
        {
            StringBuilder sb = new StringBuilder();
            foreach (char c in text.Replace("\r\n", "\n"))
            {
                if (c == '\n') sb.Append("{ENTER}");
                else if ("+^%~(){}[]".IndexOf(c) >= 0) sb.Append('{').Append(c).Append('}');
                else sb.Append(c);
            }
            return sb.ToString();
        }

    }
}
