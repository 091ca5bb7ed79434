/*
 * Drives a native service block through raw offsets: the socket handle is in its first four bytes,
 * a critical section at 12, a GC handle slot at 36, a 14-byte message header at 344 and a payload
 * buffer from 358. ReceiveLoop reads a header and then its payload with ReceiveAll, picks a
 * handler on the managed object held by the GC handle, and calls it inside the critical section.
 * InitRoot must run before SetRootTarget and GetRootTarget, and FreeRoot ends the handle's life.
 * CloseConnection and ShutdownSocket tear down the socket, and DeletingDestructor disposes of the
 * block.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;

internal static partial class Module
{
	/// <summary>
	/// Bindings to msvcrt's C++ allocation operators; DeletingDestructor uses delete to release the
	/// service block.
	/// </summary>
	[DllImport("msvcrt.dll", EntryPoint = "??2@YAPAXI@Z")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* @new(uint size);

	[DllImport("msvcrt.dll", EntryPoint = "??3@YAXPAX@Z")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void delete(void* ptr);

	/// <summary>
	/// Winsock handles are passed as 32-bit unsigned values, matching the int the service keeps at
	/// offset 0.
	/// </summary>
	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern int closesocket(uint socketHandle);

	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern int shutdown(uint socketHandle, int how);

	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int send(uint socketHandle, sbyte* buffer, int length, int flags);

	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe sbyte* strncpy(sbyte* destination, sbyte* source, uint count);

	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int recv(uint socketHandle, sbyte* buffer, int length, int flags);

	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe uint strlen(sbyte* text);

	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int connect(uint socketHandle, sockaddr* address, int addressLength);

	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern ushort htons(ushort value);

	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe hostent* gethostbyname(sbyte* name);

	[DllImport("kernel32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void InitializeCriticalSection(_RTL_CRITICAL_SECTION* section);

	[DllImport("kernel32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void DeleteCriticalSection(_RTL_CRITICAL_SECTION* section);

	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int CloseHandle(void* ptr);

	[DllImport("kernel32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void LeaveCriticalSection(_RTL_CRITICAL_SECTION* section);

	[DllImport("kernel32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void EnterCriticalSection(_RTL_CRITICAL_SECTION* section);

	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern uint socket(int addressFamily, int type, int protocol);

	[DllImport("ws2_32.dll")]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int WSAStartup(ushort version, WSAData* data);

	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int NativeHelper(void* first, uint value, void* second);

	/// <summary>
	/// Calls z on the block, then frees the memory only when bit 0 of flags is set: flags 1 frees
	/// it, flags 0 leaves it to the caller. The pointer is returned either way, so after a freeing
	/// call it must not be dereferenced.
	/// </summary>
	public static unsafe void* DeletingDestructor(Dalnolix.MTQOnLine.MTQUMService* service, uint flags)
	{
		z(service);
		if ((flags & 1u) != 0u)
		{
			delete(service);
		}
		return service;
	}

	public static unsafe void CloseConnection(Dalnolix.MTQOnLine.MTQUMService* service)
	{
		uint num = (uint)(*(int*)service);
		// uint.MaxValue is the stored -1 read as unsigned and marks no open socket; writing -1
		// afterwards makes a second call do nothing.
		if (num != uint.MaxValue)
		{
			// A how value of 2 stops both sending and receiving before the handle is closed.
			shutdown(num, 2);
			closesocket((uint)(*(int*)service));
			*(int*)service = -1;
		}
	}

	public static unsafe int GetStatusWord(Dalnolix.MTQOnLine.MTQUMService* service)
	{
		// Offset 262598 is 358 plus 262240, the largest payload ReceiveLoop accepts, so this
		// 16-bit value starts right where a maximum-size payload ends.
		return *(ushort*)((nint)service + 262598);
	}

	/// <summary>
	/// Unlike CloseConnection, neither checks for the -1 marker nor resets the stored handle.
	/// </summary>
	public static unsafe void ShutdownSocket(Dalnolix.MTQOnLine.MTQUMService* service)
	{
		shutdown((uint)(*(int*)service), 2);
		closesocket((uint)(*(int*)service));
	}

	public static unsafe void ReceiveLoop(Dalnolix.MTQOnLine.MTQUMService* service)
	{
		// The header holds a 32-bit code at 344, a 16-bit command at 348, the payload length at
		// 350 and a 32-bit index at 354; the payload follows directly at 358.
		sbyte* header = (sbyte*)((nint)service + 344);
		sbyte* data = (sbyte*)((nint)service + 358);
		_RTL_CRITICAL_SECTION* section = (_RTL_CRITICAL_SECTION*)((nint)service + 12);
		r* root = (r*)((nint)service + 36);
		// A short or failed first header read returns before anything is dispatched.
		if (ReceiveAll(service, header, 14) != 14)
		{
			return;
		}
		while (true)
		{
			int num = *(int*)((nint)service + 350);
			// Lengths above 262240 end the loop, so a payload never runs past the buffer that ends
			// at offset 262598.
			if (num > 262240)
			{
				break;
			}
			int received = ReceiveAll(service, data, num);
			int leido = *(int*)((nint)service + 350);
			// A negative length makes ReceiveAll return 0, which cannot equal it, so the loop
			// stops; a zero length passes with an empty payload.
			if (received != leido)
			{
				break;
			}
			uint code = (uint)(*(int*)((nint)service + 344));
			short nComando = *(short*)((nint)service + 348);
			int nIdx = *(int*)((nint)service + 354);
			bool flag;
			// Each code carries its own minimum payload length. A matching code with too short a
			// payload matches none of the later tests and reaches the final else, which ends the
			// loop just as an unknown code does; for example code 720711154 with 10 bytes fails
			// its 17-byte minimum and stops the loop.
			if (code == 720711153u && (uint)leido >= 4u)
			{
				// The lock is held only around the handler call, so other users of the same
				// section never see a message half applied.
				EnterCriticalSection(section);
				flag = GetRootTarget(root).AddMaquinas(data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711154u && (uint)leido >= 17u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).VariableListArrive(nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711155u && (uint)leido >= 14u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).AnalisisArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711156u && (uint)leido >= 65u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).AlarmasArrive(nIdx, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711157u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).AckAlarmasArrive(nIdx, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711158u && (uint)leido >= 2u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).MascaraEspectralArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711159u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).AckAlrmInstArrive(nIdx, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711160u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).SetAlarmasArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711161u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).SetMascaraEspectralArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711162u && (uint)leido >= 9u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).GetImagenArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711163u && (uint)leido >= 13u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).GetEventosArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711164u && (uint)leido >= 4u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).GetEventoDescArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711165u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).SetEventoNuevoArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711166u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).SetEventoUpdateArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711167u && leido >= 0)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).EstadoDeMaquinasArrive(nIdx, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711168u && leido >= 0)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).EstadoDeVariablesArrive(nIdx, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711169u && leido >= 0)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).MedicionesArrive(nIdx, nComando, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711170u && leido >= 0)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).GetUsrPermisoArrive(nIdx, data, leido);
				LeaveCriticalSection(section);
			}
			else if (code == 720711171u && (uint)leido >= 4u)
			{
				EnterCriticalSection(section);
				flag = GetRootTarget(root).GetServerTimeArrive(nIdx, data, leido);
				LeaveCriticalSection(section);
			}
			else
			{
				break;
			}
			// A handler returning false ends the loop, the same as a failed read.
			if (!flag)
			{
				break;
			}
			// Reading the next header last keeps the header-then-payload order for every message.
			if (ReceiveAll(service, header, 14) != 14)
			{
				break;
			}
		}
	}

	/// <summary>
	/// Calls recv until len bytes have arrived, moving the write position by each partial count;
	/// len 14 received as 10 then 4 returns 14. If recv returns 0 or a negative value, that value
	/// is returned instead, so callers compare the result with len. A len of zero or less returns 0
	/// without reading.
	/// </summary>
	public static unsafe int ReceiveAll(Dalnolix.MTQOnLine.MTQUMService* service, sbyte* buffer, int len)
	{
		int i = 0;
		if (0 < len)
		{
			int num;
			while (true)
			{
				num = recv((uint)(*(int*)service), (sbyte*)(i + (nint)buffer), len - i, 0);
				if (num <= 0)
				{
					break;
				}
				i += num;
				if (i >= len)
				{
					// recv is never asked for more than len - i bytes, so i equals len here.
					return i;
				}
			}
			return num;
		}
		return i;
	}

	[SpecialName]
	public static unsafe r* InitRoot(r* root)
	{
		// The handle starts with no target so that the slot holds a valid value before
		// SetRootTarget fills it.
		GCHandle handle = GCHandle.Alloc(null);
		// The handle's pointer value is kept as 32 bits in the first four bytes of the slot;
		// FreeRoot and the accessors rebuild the handle from those bytes.
		IntPtr intPtr = GCHandle.ToIntPtr(handle);
		*(int*)root = intPtr.ToInt32();
		return root;
	}

	public static unsafe void FreeRoot(r* root)
	{
		// After freeing, the slot is zeroed, so it no longer refers to a live handle for
		// GetRootTarget or SetRootTarget.
		GCHandle handle = (GCHandle)new IntPtr(*(int*)root);
		handle.Free();
		*(int*)root = 0;
	}

	public static unsafe r* SetRootTarget(r* root, Dalnolix.MTQOnLine.MTQService manager)
	{
		GCHandle handle = (GCHandle)new IntPtr(*(int*)root);
		// The handle itself stays the same, so a ReceiveLoop already running reaches the new
		// object on its next message.
		handle.Target = manager;
		return root;
	}

	public static unsafe Dalnolix.MTQOnLine.MTQService GetRootTarget(r* root)
	{
		// Until SetRootTarget has run after InitRoot this returns null, and the handler calls in
		// ReceiveLoop would then throw NullReferenceException.
		return (Dalnolix.MTQOnLine.MTQService)((GCHandle)new IntPtr(*(int*)root)).Target;
	}
}
