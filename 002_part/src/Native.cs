using System.Runtime.InteropServices;

namespace Dalnolix.MTQOnLine
{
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

[StructLayout(LayoutKind.Sequential, Size = 24)]
public struct _RTL_CRITICAL_SECTION { }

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
	public static unsafe void z(Dalnolix.MTQOnLine.MTQUMService* service)
	{
		CloseConnection(service);
		DeleteCriticalSection((_RTL_CRITICAL_SECTION*)((nint)service + 12));
		FreeRoot((r*)((nint)service + 36));
	}
}
