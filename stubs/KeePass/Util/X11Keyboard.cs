// Stand-in for the desktop keyboard that KeePass's auto-type drives, on X11 (Mono): types a key
// string in SendKeys syntax into the window holding the X input focus, as key events sent with
// libX11 (Mono's own SendKeys cannot type { } ( ) [ ] + ^ % ~ and reaches only its own windows).
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace KeePass.Util
{
    internal static class X11Keyboard
    {
        private const uint ShiftMask = 1, ControlMask = 4, Mod1Mask = 8;

        /// <summary>SendKeys key names and their X keysyms.</summary>
        private static readonly Dictionary<string, int> s_keysyms = new Dictionary<string, int>(StringComparer.OrdinalIgnoreCase)
        {
            { "TAB", 0xff09 }, { "ENTER", 0xff0d }, { "BACKSPACE", 0xff08 }, { "BS", 0xff08 }, { "BKSP", 0xff08 },
            { "DELETE", 0xffff }, { "DEL", 0xffff }, { "INSERT", 0xff63 }, { "INS", 0xff63 }, { "ESC", 0xff1b },
            { "UP", 0xff52 }, { "DOWN", 0xff54 }, { "LEFT", 0xff51 }, { "RIGHT", 0xff53 }, { "HOME", 0xff50 },
            { "END", 0xff57 }, { "PGUP", 0xff55 }, { "PGDN", 0xff56 }, { "BREAK", 0xff6b }, { "CAPSLOCK", 0xffe5 },
            { "NUMLOCK", 0xff7f }, { "SCROLLLOCK", 0xff14 }, { "PRTSC", 0xff61 }, { "HELP", 0xff6a },
            { "WIN", 0xffeb }, { "LWIN", 0xffeb }, { "RWIN", 0xffec }, { "APPS", 0xff67 },
            { "ADD", 0xffab }, { "SUBTRACT", 0xffad }, { "MULTIPLY", 0xffaa }, { "DIVIDE", 0xffaf }
        };

        /// <summary>
        /// Gives the X input focus to the window unless another window already holds it; returns
        /// false when the focus was elsewhere and left as it is.
        /// </summary>
        public static bool FocusIfNone(IntPtr window)
        {
            IntPtr d = Open();
            try
            {
                IntPtr focus; int revert;
                XGetInputFocus(d, out focus, out revert);
                if (!NoWindow(d, focus)) return false;
                XSetInputFocus(d, window, 2 /* RevertToParent */, IntPtr.Zero);
                XSync(d, false);
                return true;
            }
            finally { XCloseDisplay(d); }
        }

        /// <summary>
        /// Returns false, typing nothing, when no window has the focus.
        /// </summary>
        public static bool Send(string keys)
        {
            IntPtr d = Open();
            try
            {
                IntPtr focus; int revert;
                XGetInputFocus(d, out focus, out revert);
                if (NoWindow(d, focus)) return false;
                uint pending = 0, group = 0;
                int i = 0;
                while (i < keys.Length)
                {
                    char c = keys[i++];
                    switch (c)
                    {
                        case '+': pending |= ShiftMask; continue;
                        case '^': pending |= ControlMask; continue;
                        case '%': pending |= Mod1Mask; continue;
                        case '(': group = pending; pending = 0; continue;
                        case ')': group = 0; continue;
                        case '~': Stroke(d, focus, 0xff0d, pending | group, 1); break;
                        case '{':
                            int end = keys.IndexOf('}', i + 1);
                            if (end < 0) throw new ArgumentException("'{' without '}' in the key string.");
                            string name = keys.Substring(i, end - i), count = "1";
                            int sp = name.IndexOf(' ');
                            if (sp > 0) { count = name.Substring(sp + 1); name = name.Substring(0, sp); }
                            int ks;
                            if (name.Length == 1) ks = CharKeysym(name[0]);
                            else if (name.Length >= 2 && name.Length <= 3 && (name[0] == 'F' || name[0] == 'f')
                                     && int.TryParse(name.Substring(1), out ks) && ks >= 1 && ks <= 16) ks = 0xffbe + ks - 1;
                            else if (!s_keysyms.TryGetValue(name, out ks)) throw new ArgumentException("Unknown key {" + name + "}.");
                            Stroke(d, focus, ks, pending | group, int.Parse(count));
                            i = end + 1;
                            break;
                        default: Stroke(d, focus, CharKeysym(c), pending | group, 1); break;
                    }
                    pending = 0;
                }
                XSync(d, false);
                return true;
            }
            finally { XCloseDisplay(d); }
        }

        /// <summary>None, PointerRoot or the root window: no window has the focus.</summary>
        private static bool NoWindow(IntPtr d, IntPtr focus)
        {
            return focus == IntPtr.Zero || focus == (IntPtr)1 || focus == XDefaultRootWindow(d);
        }

        /// <summary>Latin-1 characters are their own keysym, the rest 0x01000000 + code point.</summary>
        private static int CharKeysym(char c)
        {
            if (c == '\n' || c == '\r') return 0xff0d;
            if (c == '\t') return 0xff09;
            return (c >= 0x20 && c <= 0xff) ? c : 0x01000000 | c;
        }

        private static void Stroke(IntPtr d, IntPtr window, int keysym, uint mods, int times)
        {
            byte kc = XKeysymToKeycode(d, (IntPtr)keysym);
            if (kc == 0) throw new NotSupportedException("The keyboard map has no key for keysym 0x" + keysym.ToString("x") + ".");
            // A keysym in the second column of its key needs Shift
            if (XKeycodeToKeysym(d, kc, 0) != (IntPtr)keysym && XKeycodeToKeysym(d, kc, 1) == (IntPtr)keysym) mods |= ShiftMask;
            for (int n = 0; n < times; ++n)
            {
                // The modifier keys are pressed too: a Mono window follows their own key events
                uint state = 0;
                foreach (KeyValuePair<uint, int> m in s_modifiers)
                    if ((mods & m.Key) != 0) { SendKey(d, window, 2, 1L, XKeysymToKeycode(d, (IntPtr)m.Value), state); state |= m.Key; }
                SendKey(d, window, 2 /* KeyPress */, 1L /* KeyPressMask */, kc, state);
                SendKey(d, window, 3 /* KeyRelease */, 2L /* KeyReleaseMask */, kc, state);
                foreach (KeyValuePair<uint, int> m in s_modifiers)
                    if ((mods & m.Key) != 0) { state &= ~m.Key; SendKey(d, window, 3, 2L, XKeysymToKeycode(d, (IntPtr)m.Value), state); }
            }
        }

        /// <summary>Modifier masks and the keysyms of their left keys.</summary>
        private static readonly KeyValuePair<uint, int>[] s_modifiers =
        {
            new KeyValuePair<uint, int>(ShiftMask, 0xffe1), new KeyValuePair<uint, int>(ControlMask, 0xffe3),
            new KeyValuePair<uint, int>(Mod1Mask, 0xffe9)
        };

        private static void SendKey(IntPtr d, IntPtr window, int type, long mask, byte keycode, uint state)
        {
            XKeyEvent ev = new XKeyEvent
            {
                type = type, display = d, window = window, root = XDefaultRootWindow(d),
                x = 1, y = 1, x_root = 1, y_root = 1, state = state, keycode = keycode, same_screen = 1
            };
            XSendEvent(d, window, true, (IntPtr)mask, ref ev);
        }

        private static IntPtr Open()
        {
            IntPtr d = XOpenDisplay(IntPtr.Zero);
            if (d == IntPtr.Zero) throw new InvalidOperationException("Cannot open the X display.");
            return d;
        }

        /// <summary>XKeyEvent, padded to the size of the XEvent union.</summary>
        [StructLayout(LayoutKind.Sequential, Size = 192)]
        private struct XKeyEvent
        {
            public int type; public IntPtr serial; public int send_event; public IntPtr display;
            public IntPtr window, root, subwindow, time;
            public int x, y, x_root, y_root;
            public uint state, keycode;
            public int same_screen;
        }

        private const string LibX11 = "libX11.so.6";
        [DllImport(LibX11)] private static extern IntPtr XOpenDisplay(IntPtr name);
        [DllImport(LibX11)] private static extern int XCloseDisplay(IntPtr d);
        [DllImport(LibX11)] private static extern int XSync(IntPtr d, bool discard);
        [DllImport(LibX11)] private static extern IntPtr XDefaultRootWindow(IntPtr d);
        [DllImport(LibX11)] private static extern int XGetInputFocus(IntPtr d, out IntPtr focus, out int revertTo);
        [DllImport(LibX11)] private static extern int XSetInputFocus(IntPtr d, IntPtr window, int revertTo, IntPtr time);
        [DllImport(LibX11)] private static extern byte XKeysymToKeycode(IntPtr d, IntPtr keysym);
        [DllImport(LibX11)] private static extern IntPtr XKeycodeToKeysym(IntPtr d, byte keycode, int index);
        [DllImport(LibX11)] private static extern int XSendEvent(IntPtr d, IntPtr window, bool propagate, IntPtr mask, ref XKeyEvent ev);
    }
}
