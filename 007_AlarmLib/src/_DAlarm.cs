/*
 * Defines the dispatch interface that carries the control's properties and methods. Calls reach
 * the control through IDispatch by the DispId on each member, so those IDs must match the control,
 * not the order of the members.
 */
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
        [DispId(1)]
        string DateFormat { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        /// <summary>
        /// -514 is the standard dispatch ID for an Enabled property, and -552 below is the one for
        /// an About box.
        /// </summary>
        [DispId(-514)]
        bool Enabled { get; set; }

        [DispId(2)]
        string Version { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        /// <summary>
        /// The index picks which alarm time is read. set_AlarmTime uses the same ID to write it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_AlarmTime(int index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void set_AlarmTime(int index, [MarshalAs(UnmanagedType.BStr)] string alarmTime);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Clear();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();
    }
}
