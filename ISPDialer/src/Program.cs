using System;

namespace ISPDialer
{
	/// <summary>
	/// The shortest start of ispdialer.exe: the number on the command line, its letters turned
	/// into keypad digits by TAPI.ChngLettersToNums, is printed.
	/// </summary>
	internal sealed class Program
	{
		static void Main(string[] args)
		{
			string number = args.Length > 0 ? args[0] : "";
			TAPI.ChngLettersToNums(ref number);
			Console.WriteLine(number);
		}
	}
}
