/*
 * Describes the two callbacks the control raises, Alarm and NewDate, both as a dispatch source
 * interface and as matching delegate types. _DAlarmEvents_Event turns them into .NET events, and
 * the runtime hands their add and remove to the provider type named in ComEventInterface.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace AlarmLib
{
    /// <summary>
    /// The parameters are passed by reference, so a handler that changes AlarmIndex or TimeNow can
    /// hand the new value back to the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DAlarmEvents_AlarmEventHandler(ref int AlarmIndex, [MarshalAs(UnmanagedType.BStr)] ref string TimeNow);
    [ComVisible(false)]
    public delegate void _DAlarmEvents_NewDateEventHandler([MarshalAs(UnmanagedType.BStr)] ref string DateNow);
    [Guid("7A5C88A2-AB5A-101D-85F5-6EBA1EE93AF4")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport]
    public interface _DAlarmEvents
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Alarm(ref int AlarmIndex, [MarshalAs(UnmanagedType.BStr)] ref string TimeNow);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        void NewDate([MarshalAs(UnmanagedType.BStr)] ref string DateNow);
    }

    [ComEventInterface(typeof(_DAlarmEvents), typeof(_DAlarmEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _DAlarmEvents_Event
    {
        event _DAlarmEvents_AlarmEventHandler Alarm;

        event _DAlarmEvents_NewDateEventHandler NewDate;
    }
}
