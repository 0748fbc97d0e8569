using System;
using System.Runtime.InteropServices;

namespace Sample1
{
    /// <summary>
    /// ADCallback
    /// </summary>
    [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
    public delegate void ADCallback(IntPtr pBuf, UInt32 BufSize, UInt32 Flags, UInt32 Context);
}
