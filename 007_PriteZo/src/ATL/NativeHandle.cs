/*
 * Represents an eight-byte native handle whose copying and destruction are handed to NativeModule
 * through pointer-based helpers.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;
using Microsoft.VisualC;

namespace ATL
{
	[StructLayout(LayoutKind.Sequential, Size = 8), MiscellaneousBits(64), DebugInfoInPDB, NativeCppClass]
	internal struct NativeHandle
	{
		/// <summary>
		/// The single long fills exactly the eight bytes declared in StructLayout.
		/// </summary>
		private long value;

		[SpecialName]
		public static unsafe void CopyConstruct(NativeHandle* self, NativeHandle* other)
		{
			NativeModule.CopyHandle(self, other);
		}

		[SpecialName]
		public static unsafe void Destruct(NativeHandle* self)
		{
			// Destruct passes the pointer through unchanged to NativeModule.
			NativeModule.DestroyHandle(self);
		}
	}
}
