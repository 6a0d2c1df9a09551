#pragma warning disable CS1591

namespace AcReport
{
    /// <summary>
    /// Represents a generalized interface for accessing data from multiple different forms of data store.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("5AC9F2DF-FE94-49B0-B176-A8F4A030B2CC")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IAcRecordset : ADODB._Recordset
    {
        /// <summary>
        /// Represents the collection of ADO Property objects.
        /// </summary>
        [System.Runtime.InteropServices.DispId(500)]
        ADODB.Properties Properties
        {
            // The getter hands back the Properties collection as a COM interface pointer rather
            // than a VARIANT, so callers get the ADODB wrapper directly. Since this is a ComImport
            // interface, member order fixes the vtable slots, and moving this property shifts
            // every slot after it.
            [System.Runtime.InteropServices.DispId(500)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Specifies where the current record pointer is placed in the Recordset.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1000)]
        ADODB.PositionEnum AbsolutePosition
        {
            // Every accessor repeats the property's DispId because late-bound callers reach the
            // getter and the setter separately through that id. Both accessors must carry the same
            // value as the property, or IDispatch calls reach a different member. The type is
            // PositionEnum rather than int so that the negative ADO markers for unknown, BOF and
            // EOF positions can come back next to ordinary one-based positions.
            [System.Runtime.InteropServices.DispId(1000)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // The setter shares DispId 1000 with the getter, so reordering or renumbering one
            // without the other splits the property in two for dispatch callers.
            [System.Runtime.InteropServices.DispId(1000)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Indicates the Connection object that the Recordset object currently belongs to.
        /// </summary>
        object ActiveConnection
        {
            // The getter returns a VARIANT (UnmanagedType.Struct), so it can yield either a
            // Connection object or a connection string, depending on what was assigned.
            [System.Runtime.InteropServices.DispId(1001)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // This setter marshals its value as IDispatch, so it is the by-reference path that
            // takes a Connection object. Strings go through let_ActiveConnection, which shares
            // DispId 1001 and takes a VARIANT instead.
            [System.Runtime.InteropServices.DispId(1001)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Assigns the connection of the Recordset object by value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(1001)]
        void let_ActiveConnection([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object pvar);

        /// <summary>
        /// Indicates that the current record position is before the first record in a Recordset object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1002)]
        bool BOF
        {
            // BOF and EOF are read-only. When both are true at once, the record set holds no rows,
            // so check them before calling MoveFirst or reading Fields.
            [System.Runtime.InteropServices.DispId(1002)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Returns a bookmark that uniquely identifies the current record in a Recordset object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1003)]
        object Bookmark
        {
            // Bookmarks come back as VARIANTs whose content only this record set can interpret.
            // Compare them with CompareBookmarks rather than with managed equality.
            [System.Runtime.InteropServices.DispId(1003)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Assigning a bookmark taken from a different record set, or from one that has since
            // been requeried, fails at the provider rather than in managed code.
            [System.Runtime.InteropServices.DispId(1003)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates the number of records from a Recordset object that are cached locally in memory.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1004)]
        int CacheSize
        {
            // CacheSize is a count of records, not bytes.
            [System.Runtime.InteropServices.DispId(1004)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // A value of zero or less is rejected by ADO, so it never reaches the cache.
            [System.Runtime.InteropServices.DispId(1004)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates the type of cursor used in a Recordset object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1005)]
        ADODB.CursorTypeEnum CursorType
        {
            // CursorType and LockType are usually fixed before Open. The -1 defaults on Open defer
            // to whatever these properties already hold.
            [System.Runtime.InteropServices.DispId(1005)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Changing CursorType on an open record set is refused by ADO, so set it while State
            // reports closed.
            [System.Runtime.InteropServices.DispId(1005)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates whether the current record position is after the last record in a Recordset object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1006)]
        bool EOF
        {
            // EOF turns true after MoveNext steps past the last row. A loop must test it before
            // reading Fields, or the read fails.
            [System.Runtime.InteropServices.DispId(1006)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Contains the Field objects of a Recordset object. This is the default member of the Recordset object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0)]
        ADODB.Fields Fields
        {
            // DispId 0 makes Fields the default member, so late-bound callers that index the
            // record set directly land here.
            [System.Runtime.InteropServices.DispId(0)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Indicates the type of locking in effect during editing when the Update method is called
        /// </summary>
        [System.Runtime.InteropServices.DispId(1008)]
        ADODB.LockTypeEnum LockType
        {
            // LockType decides whether Update writes at once or whether changes wait for
            // UpdateBatch.
            [System.Runtime.InteropServices.DispId(1008)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Like CursorType, the setter only takes effect before Open.
            [System.Runtime.InteropServices.DispId(1008)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates the maximum number of records to return to a Recordset object from a query.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1009)]
        int MaxRecords
        {
            // MaxRecords is read when the query runs. Zero means no limit.
            [System.Runtime.InteropServices.DispId(1009)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setting a new limit after Open does not trim the rows already fetched.
            [System.Runtime.InteropServices.DispId(1009)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates the number of records in a Recordset object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1010)]
        int RecordCount
        {
            // RecordCount can return -1 when the cursor type cannot count rows without a full
            // fetch. Code that uses it as a loop bound or an array size must handle that value.
            [System.Runtime.InteropServices.DispId(1010)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Indicates the source for the data in a Recordset object
        /// </summary>
        object Source
        {
            // The getter returns a VARIANT that holds either command text or a Command object.
            [System.Runtime.InteropServices.DispId(1011)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // This setter marshals IDispatch and so accepts only a Command object. Plain SQL text
            // goes through let_Source, which shares DispId 1011 but marshals a BSTR.
            [System.Runtime.InteropServices.DispId(1011)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Assigns the source for the data in a Recordset object as a string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(1011)]
        void let_Source([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr) ] string pvSource);

        /// <summary>
        /// Creates a new record in an updatable Recordset object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1012)]
        void AddNew([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object FieldList, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Values);

        /// <summary>
        /// Cancels any changes made to the current record, or to a new record prior to calling the Update method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1013)]
        void CancelUpdate();

        /// <summary>
        /// Closes an open Recordset and any dependent objects.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1014)]
        void Close();

        /// <summary>
        /// Deletes the current record or a group of records from an updatable Recordset.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1015)]
        void Delete([System.Runtime.InteropServices.In()] ADODB.AffectEnum AffectRecords = (ADODB.AffectEnum)(1));

        /// <summary>
        /// Retrieves multiple records of a Recordset object into an array.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1016)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetRows([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.DefaultParameterValue(-1) ] int Rows, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Start, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Fields);

        /// <summary>
        /// Moves the position of the current record in a Recordset object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1017)]
        void Move([System.Runtime.InteropServices.In] int NumRecords, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Start);

        /// <summary>
        /// Moves to the next record in a Recordset object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1018)]
        void MoveNext();

        /// <summary>
        /// Moves to the previous record in a Recordset object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1019)]
        void MovePrevious();

        /// <summary>
        /// Moves to the first record in a Recordset object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1020)]
        void MoveFirst();

        /// <summary>
        /// Moves to the last record in a Recordset object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1021)]
        void MoveLast();

        /// <summary>
        /// Opens a cursor.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1022)]
        void Open([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Source, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object ActiveConnection, [System.Runtime.InteropServices.In()] ADODB.CursorTypeEnum CursorType = (ADODB.CursorTypeEnum)(-1), [System.Runtime.InteropServices.In()] ADODB.LockTypeEnum LockType = (ADODB.LockTypeEnum)(-1), [System.Runtime.InteropServices.In()] int Options = -1);

        /// <summary>
        /// Refreshes the data in a Recordset object from the underlying data provider.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1023)]
        void Requery([System.Runtime.InteropServices.In()] int Options = -1);

        /// <summary>
        /// Synchronizes the current Recordset object with data in the underlying database.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809378)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void _xResync([System.Runtime.InteropServices.In()] ADODB.AffectEnum AffectRecords = (ADODB.AffectEnum)(3));

        /// <summary>
        /// Saves any changes made to the current record, or to a new record prior to calling this method.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1025)]
        void Update([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Fields, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Values);

        /// <summary>
        /// Specifies on which page the current record resides.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1047)]
        ADODB.PositionEnum AbsolutePage
        {
            // AbsolutePage is one-based and is only meaningful after PageSize is set. It uses
            // PositionEnum, so negative markers can come back instead of a page number.
            [System.Runtime.InteropServices.DispId(1047)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setting AbsolutePage moves the cursor to the first record of that page. For example,
            // with PageSize 10, setting page 3 lands on record 21.
            [System.Runtime.InteropServices.DispId(1047)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates the editing status of the current record.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1026)]
        ADODB.EditModeEnum EditMode
        {
            // EditMode tells whether AddNew or an edit is pending. Check it before CancelUpdate or
            // Update to know which of the two will take effect.
            [System.Runtime.InteropServices.DispId(1026)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Indicates a filter for data in a Recordset.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1030)]
        object Filter
        {
            // Filter is a VARIANT because it can hold a criteria string, an array of bookmarks, or
            // a FilterGroupEnum value.
            [System.Runtime.InteropServices.DispId(1030)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Assigning a filter changes which rows RecordCount, PageCount and navigation see, and
            // it moves the current record to the first visible row.
            [System.Runtime.InteropServices.DispId(1030)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates how many pages of data the Recordset object contains.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1050)]
        int PageCount
        {
            // PageCount is derived as the row count divided by PageSize, rounded up. For example,
            // 25 rows with PageSize 10 give 3 pages. It returns -1 when the row count is unknown.
            [System.Runtime.InteropServices.DispId(1050)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Indicates how many records constitute one page in the Recordset.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1048)]
        int PageSize
        {
            // PageSize defaults to 10 in ADO.
            [System.Runtime.InteropServices.DispId(1048)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Changing PageSize changes both PageCount and what each AbsolutePage value points at.
            [System.Runtime.InteropServices.DispId(1048)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates one or more field names the Recordset is sorted on.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1031)]
        string Sort
        {
            // Sort holds a comma-separated list of field names, each optionally followed by ASC or
            // DESC.
            [System.Runtime.InteropServices.DispId(1031)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // An empty string removes the sort. Sorting generally needs a client-side cursor
            // location.
            [System.Runtime.InteropServices.DispId(1031)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates the status of a record with respect to batch updates or other bulk operations.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1029)]
        int Status
        {
            // Status is a bit mask of RecordStatusEnum flags, so test it with bitwise checks
            // rather than equality.
            [System.Runtime.InteropServices.DispId(1029)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Describes the current state of the object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1054)]
        int State
        {
            // State is also a bit mask, of ObjectStateEnum flags. An open record set that is still
            // fetching reports more than one flag at once.
            [System.Runtime.InteropServices.DispId(1054)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Creates a copy of an existing Recordset object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809392)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ADODB.Recordset _xClone();

        /// <summary>
        /// Writes all pending batch updates to disk.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1035)]
        void UpdateBatch([System.Runtime.InteropServices.In()] ADODB.AffectEnum AffectRecords = (ADODB.AffectEnum)(3));

        /// <summary>
        /// Cancels a pending batch update.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1049)]
        void CancelBatch([System.Runtime.InteropServices.In()] ADODB.AffectEnum AffectRecords = (ADODB.AffectEnum)(3));

        /// <summary>
        /// Indicates the location of the cursor engine.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1051)]
        ADODB.CursorLocationEnum CursorLocation
        {
            // CursorLocation has to be chosen before Open. The client-side choice is what makes
            // Sort, Filter indexes and batch updates available.
            [System.Runtime.InteropServices.DispId(1051)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Changing CursorLocation on an open record set is refused by ADO.
            [System.Runtime.InteropServices.DispId(1051)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Clears the current Recordset object and returns the next Recordset by advancing through a series of commands
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1052)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ADODB.Recordset NextRecordset([System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] out object RecordsAffected);

        /// <summary>
        /// Determines whether a Recordset object supports particular functions.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1036)]
        bool Supports([System.Runtime.InteropServices.In()] ADODB.CursorOptionEnum CursorOptions);
        /// <summary>
        /// DispId -8 is a reserved negative dispatch id, and IndexerName gives the indexer the name
        /// Collect. TypeLibFunc FHidden on the accessors marks the member hidden, and managed callers
        /// reach it as this[index].
        /// </summary>
        [System.Runtime.InteropServices.DispId(-8)]
        [System.Runtime.CompilerServices.IndexerName("Collect")]
        object this[[System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Index]
        {
            // The index is a VARIANT, so either a field name or an ordinal works. The returned
            // field value can be DBNull.
            [System.Runtime.InteropServices.DispId(-8)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Writing through the indexer edits the current record, which then waits for Update,
            // or for UpdateBatch in batch mode.
            [System.Runtime.InteropServices.DispId(-8)]
            [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates whether to return all records of a Recordset to the client, or only a page at a time.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1053)]
        ADODB.MarshalOptionsEnum MarshalOptions
        {
            // MarshalOptions only matters when the record set is marshalled across processes. It
            // decides whether unchanged rows travel back as well.
            [System.Runtime.InteropServices.DispId(1053)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setting MarshalOptions has no effect on local use.
            [System.Runtime.InteropServices.DispId(1053)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Searches a Recordset for a row that satisfies the specified criteria.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1058)]
        void Find([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Criteria, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.DefaultParameterValue(0)] int SkipRecords, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.DefaultParameterValue((ADODB.SearchDirectionEnum)(1))] ADODB.SearchDirectionEnum SearchDirection, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Start);

        /// <summary>
        /// Cancels execution of a pending, asynchronous Execute or Open operation.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1055)]
        void Cancel();

        /// <summary>
        /// Specifies an object containing data to be represented as a Recordset object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1056)]
        object DataSource
        {
            // DataSource is marshalled as IUnknown, so any COM object that exposes data members
            // can be assigned here.
            [System.Runtime.InteropServices.DispId(1056)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IUnknown)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Set DataMember before assigning DataSource, so the binding can resolve the member it
            // names.
            [System.Runtime.InteropServices.DispId(1056)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IUnknown)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Saves the Recordset to a file.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610874883)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void _xSave([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr) ] string FileName, [System.Runtime.InteropServices.In()] ADODB.PersistFormatEnum PersistFormat = (ADODB.PersistFormatEnum)0);

        /// <summary>
        /// Returns the Command object that created a Recordset object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1061)]
        object ActiveCommand
        {
            // ActiveCommand is read-only and marshalled as IDispatch. It yields null when the
            // record set was not created from a Command.
            [System.Runtime.InteropServices.DispId(1061)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Indicates whether the Bookmarks and RecordCount properties of Recordset objects are updated when the AbsolutePosition and AbsolutePage properties are set.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1063)]
        bool StayInSync
        {
            // StayInSync affects hierarchical record sets: it decides whether child rows follow
            // when the parent row moves.
            [System.Runtime.InteropServices.DispId(1063)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setting StayInSync to false leaves child record sets where they are until they are
            // refreshed explicitly.
            [System.Runtime.InteropServices.DispId(1063)]
            [param: System.Runtime.InteropServices.In()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Returns the Recordset as a string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1062)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetString([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.DefaultParameterValue((ADODB.StringFormatEnum)(2))] ADODB.StringFormatEnum StringFormat, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.DefaultParameterValue(-1) ] int NumRows, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr) ] string ColumnDelimeter, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr) ] string RowDelimeter, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr) ] string NullExpr);

        /// <summary>
        /// Specifies the name of the data member to be retrieved from the object referenced by the DataSource property.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1064)]
        string DataMember
        {
            // DataMember names one data member within the object held by DataSource.
            [System.Runtime.InteropServices.DispId(1064)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // An unknown member name fails when DataSource is assigned, not when this setter runs.
            [System.Runtime.InteropServices.DispId(1064)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Indicates how two bookmarks compare.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1065)]
        ADODB.CompareEnum CompareBookmarks([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Bookmark1, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Bookmark2);

        /// <summary>
        /// Creates a duplicate Recordset object from an existing Recordset object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1034)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ADODB.Recordset Clone([System.Runtime.InteropServices.In()] ADODB.LockTypeEnum LockType = (ADODB.LockTypeEnum)(-1));

        /// <summary>
        /// Refreshes the data in the Recordset object from the underlying database.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1024)]
        void Resync([System.Runtime.InteropServices.In()] ADODB.AffectEnum AffectRecords = (ADODB.AffectEnum)(3), [System.Runtime.InteropServices.In()] ADODB.ResyncEnum ResyncValues = (ADODB.ResyncEnum)(2));

        /// <summary>
        /// Quickly searches the column of a recordset's current index for a single value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1066)]
        void Seek([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object KeyValues, [System.Runtime.InteropServices.In()] ADODB.SeekEnum SeekOption = (ADODB.SeekEnum)(1));

        /// <summary>
        /// Sets or returns the current index.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1067)]
        string Index
        {
            // Index names a provider index. Seek only works after this property is set, and only
            // on providers that report index support through Supports.
            [System.Runtime.InteropServices.DispId(1067)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Changing the index can move the current record.
            [System.Runtime.InteropServices.DispId(1067)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Saves the current Recordset to the specified destination.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1057)]
        void Save([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct) ] object Destination, [System.Runtime.InteropServices.In()] ADODB.PersistFormatEnum PersistFormat = (ADODB.PersistFormatEnum)(0));
    }
}
