// Stand-in for PACNET's registry calls: the controller's registry kept in the controller's state,
// a key as "regkey:PATH" and a DWORD value as "regvalue:PATH\NAME", names in upper case as the
// registry ignores case. Each call sets ErrHandling's last error: NoError, or why it failed.
using System;

namespace PACNET
{
    public static class PAC_Reg
    {
        static readonly string[] roots = { "HKEY_LOCAL_MACHINE", "HKEY_CURRENT_USER", "HKEY_CLASSES_ROOT", "HKEY_USERS" };

        // The key's path without a trailing backslash, or null (ErrCode set) where its root is not one.
        static string Path(string keyName)
        {
            string path = keyName.TrimEnd('\\').ToUpperInvariant();
            if (Array.IndexOf(roots, path.Split('\\')[0]) < 0)
            {
                ErrHandling.SetLastError(ErrCode.InvalidRegistryRoot);
                return null;
            }
            ErrHandling.SetLastError(ErrCode.NoError);
            return path;
        }

        static bool Exists(State s, string path)
        {
            if (path.IndexOf('\\') < 0 || s["regkey:" + path] != 0) return true;
            ErrHandling.SetLastError(ErrCode.RegistryKeyNotFound);
            return false;
        }

        public static bool RegKeyExist(string KeyName)
        {
            string path = Path(KeyName);
            if (path == null) return false;
            using (State s = State.Open()) return Exists(s, path);
        }

        // Creates the key and the keys above it; an existing key is kept as it is.
        public static bool RegCreateKey(string KeyName)
        {
            string path = Path(KeyName);
            if (path == null) return false;
            using (State s = State.Open())
            {
                for (int at = path.IndexOf('\\'); at > 0; at = path.IndexOf('\\', at + 1))
                    s["regkey:" + path.Substring(0, at)] = 1;
                s["regkey:" + path] = 1;
            }
            return true;
        }

        // KeyName ends with the value's name; its key must exist.
        public static bool RegSetDWORD(string KeyName, uint dwValue)
        {
            string path = Path(KeyName);
            if (path == null) return false;
            using (State s = State.Open())
            {
                if (!Exists(s, path.Substring(0, Math.Max(path.LastIndexOf('\\'), 0)))) return false;
                s["regvalue:" + path] = dwValue;
            }
            return true;
        }
    }
}
