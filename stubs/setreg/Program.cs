// Stand-in for setreg.exe, the suite's registry writer that Register shells:
//   setreg.exe /regitem=NAME /regvalue=VALUE /regpath=PATH
// sets the value NAME to VALUE under HKEY_CURRENT_USER\PATH.
using System;
using Microsoft.Win32;

namespace setreg
{
	internal sealed class Program
	{
		static int Main(string[] args)
		{
			string item = null, value = "", path = null;
			foreach (string arg in args)
			{
				string lower = arg.ToLowerInvariant();
				if (lower.StartsWith("/regitem=")) item = arg.Substring(9);
				else if (lower.StartsWith("/regvalue=")) value = arg.Substring(10);
				else if (lower.StartsWith("/regpath=")) path = arg.Substring(9);
			}
			if (item == null || path == null)
			{
				Console.Error.WriteLine("usage: setreg.exe /regitem=NAME /regvalue=VALUE /regpath=PATH");
				return 1;
			}
			using (RegistryKey key = Registry.CurrentUser.CreateSubKey(path))
				key.SetValue(item, value);
			return 0;
		}
	}
}
