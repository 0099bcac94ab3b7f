using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace AlarmLib
{
    [Guid("7A5C88A1-AB5A-101D-85F5-6EBA1EE93AF4")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComImport]
    public interface _DAlarm
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Clear();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();
    }
}
