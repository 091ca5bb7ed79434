using System.Runtime.InteropServices;

namespace Dalnolix.MTQOnLine
{
	/// <summary>The unmanaged block of one session, laid out at the offsets Module.cs reads:
	/// the socket (-1 when closed), the critical section that guards the replies, the GCHandle of
	/// the MTQService, the header and payload buffers of the receive loop and a status word.</summary>
	[StructLayout(LayoutKind.Explicit, Size = 262600)]
	public struct MTQUMService
	{
		[FieldOffset(0)] public int Socket;
		[FieldOffset(12)] public _RTL_CRITICAL_SECTION Section;
		[FieldOffset(36)] public r Root;
		[FieldOffset(344)] public unsafe fixed sbyte Header[14];
		[FieldOffset(358)] public unsafe fixed sbyte Data[262240];
		[FieldOffset(262598)] public ushort Status;
	}
}

/// <summary>Windows' 32-bit CRITICAL_SECTION size; the Mono stand-in keeps a mutex pointer in it.</summary>
[StructLayout(LayoutKind.Sequential, Size = 24)]
public struct _RTL_CRITICAL_SECTION { }

/// <summary>A GCHandle kept as an int (Module.InitRoot).</summary>
[StructLayout(LayoutKind.Sequential, Size = 4)]
public struct r { }

[StructLayout(LayoutKind.Sequential)]
public struct sockaddr
{
	public ushort sa_family;
	public unsafe fixed sbyte sa_data[14];
}

[StructLayout(LayoutKind.Sequential)]
public unsafe struct hostent
{
	public sbyte* h_name;
	public sbyte** h_aliases;
	public short h_addrtype;
	public short h_length;
	public sbyte** h_addr_list;
}

[StructLayout(LayoutKind.Sequential, Size = 408)]
public struct WSAData
{
	public ushort wVersion;
	public ushort wHighVersion;
}

internal static partial class Module
{
	/// <summary>Destructor of the block: closes the socket, deletes the critical section, frees the handle.</summary>
	public static unsafe void z(Dalnolix.MTQOnLine.MTQUMService* service)
	{
		CloseConnection(service);
		DeleteCriticalSection((_RTL_CRITICAL_SECTION*)((nint)service + 12));
		FreeRoot((r*)((nint)service + 36));
	}
}
