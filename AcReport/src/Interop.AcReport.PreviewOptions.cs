/*
 * Declares the managed view of a COM preview-options object, plus an enumeration of seek origins.
 * The interface has no implementation here: every getter and setter is bound by the runtime to the
 * COM object behind an instance, and the call is routed by the member's DispId. Fifteen boolean
 * properties toggle individual preview buttons, and one string property sets the window title. All
 * of them can be read and written in any order, because the members share no managed state. The
 * enumeration is a standalone set of three numeric origins for positioning within a file.
 */
namespace AcReport
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///プレビューオプション設定用インターフェイス定義です。
    ///プレビューオプション設定時に使用するインターフェイスです。
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("A70299CB-3C46-4204-A87C-7DE7CFCA801D")]
    public interface IPreviewOptions
    {
        
        /// <summary>
        /// The getter and setter both carry DispId 201, so the COM side sees them as the get and
        /// put halves of one property. Renumbering any DispId in this interface would send the call
        /// to a different member of the object, or to none.
        /// </summary>
        [DispId(201)]
        bool ButtonVisible_Open
        {
            // Under MethodImplOptions.InternalCall the runtime supplies the body, forwarding the
            // call to the COM object. The default COM marshalling of bool is a VARIANT_BOOL, where
            // true is -1 and false is 0.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(201)]
            get;
            // The In attribute marks the value as flowing from caller to object only. Nothing
            // written by the object is copied back.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(201)]
            [param: In()]
            set;
        }
        
        [DispId(202)]
        bool ButtonVisible_Save
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(202)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(202)]
            [param: In()]
            set;
        }
        
        [DispId(203)]
        bool ButtonVisible_PageSet
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(203)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(203)]
            [param: In()]
            set;
        }
        
        [DispId(204)]
        bool ButtonVisible_ApplyEdit
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(204)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(204)]
            [param: In()]
            set;
        }
        
        [DispId(205)]
        bool ButtonVisible_ExportXLS
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(205)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(205)]
            [param: In()]
            set;
        }
        
        [DispId(206)]
        bool ButtonVisible_Print
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(206)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(206)]
            [param: In()]
            set;
        }
        
        [DispId(207)]
        bool ButtonVisible_PrintCurPage
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(207)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(207)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// The button properties from DispId 201 to 215 follow the same pattern. Each value
        /// increments the previous one, so a new entry must not reuse a number already taken.
        /// </summary>
        [DispId(208)]
        bool ButtonVisible_Cancel
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(208)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(208)]
            [param: In()]
            set;
        }
        
        [DispId(209)]
        bool ButtonVisible_PageSize
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(209)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(209)]
            [param: In()]
            set;
        }
        
        [DispId(210)]
        bool ButtonVisible_ZoomIn
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(210)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(210)]
            [param: In()]
            set;
        }
        
        [DispId(211)]
        bool ButtonVisible_ZoomOut
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(211)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(211)]
            [param: In()]
            set;
        }
        
        [DispId(212)]
        bool ButtonVisible_First
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(212)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(212)]
            [param: In()]
            set;
        }
        
        [DispId(213)]
        bool ButtonVisible_Prior
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(213)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(213)]
            [param: In()]
            set;
        }
        
        [DispId(214)]
        bool ButtonVisible_Next
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(214)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(214)]
            [param: In()]
            set;
        }
        
        [DispId(215)]
        bool ButtonVisible_Last
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(215)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(215)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// This is the only member here that is not a boolean. Its value crosses the boundary as a
        /// COM string, not as a flag.
        /// </summary>
        [DispId(216)]
        string WindowTitle
        {
            // The return value is marshalled from a BSTR, the length-prefixed wide string COM
            // uses, into a managed string.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(216)]
            get;
            // The setter converts the managed string into a BSTR for the call, and only in the
            // inbound direction.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(216)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
    }
    
    /// <summary>
    ///ファイル位置調整のための列挙型です。
    ///該当ファイルの位置調整に使用する列挙型です。
    /// </summary>
    [Guid("869FD812-F98A-4779-BAA2-63E61AC70159")]
    public enum SeekOrg
    {
        /// <summary>
        /// The value 0 measures the offset from the start of the file. The numbers 0, 1 and 2 match
        /// System.IO.SeekOrigin's Begin, Current and End.
        /// </summary>
        asoFromBeginning = 0,
        /// <summary>
        /// The value 1 measures the offset relative to the current position.
        /// </summary>
        asoFromCurrent = 1,
        /// <summary>
        /// The value 2 measures the offset relative to the end of the file.
        /// </summary>
        asoFromEnd = 2,
    }
}
