using System;
using System.Linq;
using System.Runtime.InteropServices;

namespace ArtCamSdk.Example
{
	// Plays the caller's side: names the numbers that the DLL takes and returns, and reads a GP_INFO as the DLL fills it.
	static class Program
	{
		static void Main(string[] args)
		{
			Type type = typeof(GP_INFO).Assembly.GetType("ArtCamSdk." + args[0], true);
			if (type == typeof(GP_INFO))
			{
				IntPtr memory = Marshal.AllocHGlobal(Marshal.SizeOf(type));
				Marshal.Copy(args.Skip(1).Select(int.Parse).ToArray(), 0, memory, 5);
				object info = Marshal.PtrToStructure(memory, type);
				Marshal.FreeHGlobal(memory);
				foreach (var field in type.GetFields())
					Console.WriteLine("{0} = {1}", field.Name, field.GetValue(info));
				return;
			}
			foreach (string value in args.Skip(1))
				Console.WriteLine("{0} = {0:D}", Enum.Parse(type, value));
		}
	}
}
