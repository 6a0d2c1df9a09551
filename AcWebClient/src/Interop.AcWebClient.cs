/*
 * Declares the managed COM interop types that let .NET code create two ActiveX report controls,
 * call their methods and handle their events. One control is a report view and the other a
 * web-client viewer. Each control has a dual interface of methods and a ComImport class whose
 * extern InternalCall members the runtime forwards to the live COM object. Each also has a
 * CoClass-marked interface that joins methods and events, so `new` on that interface builds the
 * class. Calls reach the control through the vtable or by DispId. Report-view events come back
 * through the IDispatch source interface IAcReportViewXEvents and arrive in handlers typed by the
 * delegates below.
 */
namespace AcWebClient
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
        

    // TypeLibrary: : Interop.AcWebClient                                                                     	
    // SourceInterfaces: : 11146C04-CB45-42E8-B2BC-22BB62C6ED3C                                               	

    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [ComSourceInterfacesAttribute("AcWebClient.IAcReportViewXEvents\0\0")]
    [GuidAttribute("D86C06C7-68E1-4040-AB74-28AD4C7C3263")]
    [ComImportAttribute()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    public class AcReportViewXClass : IAcReportViewX, AcReportViewX, IAcReportViewXEvents_Event
    {

        /// <summary>
        /// Font
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Interface)]
        [return: ComAliasNameAttribute("stdole.IFontDisp")]
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern stdole.IFontDisp get_Font();

        /// <summary>
        /// Font
        /// </summary>
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void let_Font([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] [ComAliasNameAttribute("stdole.IFontDisp")] stdole.IFontDisp Value);

        /// <summary>
        /// Font
        /// </summary>
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void set_Font([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] [ComAliasNameAttribute("stdole.IFontDisp")] ref stdole.IFontDisp Value);

        /// <summary>
        /// DisableAutoRange
        /// </summary>
        [DispIdAttribute(216)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void DisableAutoRange();

        /// <summary>
        /// EnableAutoRange
        /// </summary>
        [DispIdAttribute(217)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void EnableAutoRange();

        /// <summary>
        /// DrawTextBiDiModeFlagsReadingOnly
        /// </summary>
        [DispIdAttribute(221)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern int DrawTextBiDiModeFlagsReadingOnly();

        /// <summary>
        /// InitiateAction
        /// </summary>
        [DispIdAttribute(222)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void InitiateAction();

        /// <summary>
        /// IsRightToLeft
        /// </summary>
        [DispIdAttribute(223)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool IsRightToLeft();

        /// <summary>
        /// UseRightToLeftReading
        /// </summary>
        [DispIdAttribute(224)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool UseRightToLeftReading();

        /// <summary>
        /// UseRightToLeftScrollBar
        /// </summary>
        [DispIdAttribute(225)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool UseRightToLeftScrollBar();

        /// <summary>
        /// SetSubComponent
        /// </summary>
        [DispIdAttribute(226)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetSubComponent([InAttribute()] bool IsSubComponent);

        /// <summary>
        /// ShowDesigner
        /// </summary>
        [DispIdAttribute(228)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ShowDesigner();

        /// <summary>
        /// OnCanResize
        /// </summary>
        public virtual extern event IAcReportViewXEvents_OnCanResizeEventHandler OnCanResize;

        /// <summary>
        /// OnClick
        /// </summary>
        public virtual extern event IAcReportViewXEvents_OnClickEventHandler OnClick;

        /// <summary>
        /// OnConstrainedResize
        /// </summary>
        public virtual extern event IAcReportViewXEvents_OnConstrainedResizeEventHandler OnConstrainedResize;

        /// <summary>
        /// OnDblClick
        /// </summary>
        public virtual extern event IAcReportViewXEvents_OnDblClickEventHandler OnDblClick;

        /// <summary>
        /// OnResize
        /// </summary>
        public virtual extern event IAcReportViewXEvents_OnResizeEventHandler OnResize;
    }


    /// <summary>
    /// ComImport class for the web-client viewer; it works the same way as AcReportViewXClass but
    /// has its own GUID, method set and event interface. DispIds belong to one interface, so
    /// ShowDesigner being 222 here and 228 on the report view is no conflict, and neither is 222
    /// meaning InitiateAction there. OpenRepFromStream, LoadAptFromURL and LoadAptFromFile return
    /// an int marshalled as UnmanagedType.Error, so an error code carried in that value is returned
    /// and not thrown, and callers must test it. The void methods report failure only through their
    /// HRESULT, which the runtime turns into an exception.
    /// </summary>
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [ComSourceInterfacesAttribute("AcWebClient.IAcWebClientViewEvents\0\0")]
    [GuidAttribute("62E6B2C0-43AF-4FEA-A0E5-0B496DA5A681")]
    [ComImportAttribute()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    public class AcWebClientViewClass : IAcWebClientView, AcWebClientView, IAcWebClientViewEvents_Event
    {

        /// <summary>
        /// Font
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Interface)]
        [return: ComAliasNameAttribute("stdole.IFontDisp")]
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern stdole.IFontDisp get_Font();

        /// <summary>
        /// Font
        /// </summary>
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void let_Font([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] [ComAliasNameAttribute("stdole.IFontDisp")] stdole.IFontDisp Value);

        /// <summary>
        /// Font
        /// </summary>
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void set_Font([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] [ComAliasNameAttribute("stdole.IFontDisp")] ref stdole.IFontDisp Value);

        /// <summary>
        /// OpenRepFromFile
        /// </summary>
        [DispIdAttribute(218)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void OpenRepFromFile([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string AFileName, [InAttribute()] bool AIfCompressed);

        /// <summary>
        /// OpenRepFromURL
        /// </summary>
        [DispIdAttribute(219)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void OpenRepFromURL([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string AURL, [InAttribute()] bool AIfCompressed);

        /// <summary>
        /// ShowDesigner
        /// </summary>
        [DispIdAttribute(222)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ShowDesigner();

        /// <summary>
        /// ShowOpenDlg
        /// </summary>
        [DispIdAttribute(224)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ShowOpenDlg();

        /// <summary>
        /// ShowSaveDlg
        /// </summary>
        [DispIdAttribute(225)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ShowSaveDlg();

        /// <summary>
        /// ShowPageSetDlg
        /// </summary>
        [DispIdAttribute(226)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ShowPageSetDlg();

        /// <summary>
        /// EditCurPage
        /// </summary>
        [DispIdAttribute(227)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void EditCurPage();

        /// <summary>
        /// ShowExportToExcelDlg
        /// </summary>
        [DispIdAttribute(228)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ShowExportToExcelDlg();

        /// <summary>
        /// ShowPrintDlg
        /// </summary>
        [DispIdAttribute(229)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ShowPrintDlg();

        /// <summary>
        /// PrintReport
        /// </summary>
        [DispIdAttribute(230)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void PrintReport();

        /// <summary>
        /// PrintCurPage
        /// </summary>
        [DispIdAttribute(231)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void PrintCurPage();

        /// <summary>
        /// StopPrepare
        /// </summary>
        [DispIdAttribute(232)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void StopPrepare();

        /// <summary>
        /// SetToPageSize
        /// </summary>
        [DispIdAttribute(233)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetToPageSize();

        /// <summary>
        /// ZoomIn
        /// </summary>
        [DispIdAttribute(234)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ZoomIn();

        /// <summary>
        /// ZoomOut
        /// </summary>
        [DispIdAttribute(235)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ZoomOut();

        /// <summary>
        /// GotoPage
        /// </summary>
        [DispIdAttribute(236)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GotoPage([InAttribute()] int PageIndex);

        /// <summary>
        /// GotoNextPage
        /// </summary>
        [DispIdAttribute(237)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GotoNextPage();

        /// <summary>
        /// GotoPriorPage
        /// </summary>
        [DispIdAttribute(238)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GotoPriorPage();

        /// <summary>
        /// GotoFirstPage
        /// </summary>
        [DispIdAttribute(239)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GotoFirstPage();

        /// <summary>
        /// GotoLastPage
        /// </summary>
        [DispIdAttribute(240)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GotoLastPage();

        /// <summary>
        /// GetPagesCount
        /// </summary>
        [DispIdAttribute(241)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern int GetPagesCount();

        /// <summary>
        /// GetCurPageIndex
        /// </summary>
        [DispIdAttribute(242)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern int GetCurPageIndex();

        /// <summary>
        /// OpenRepFromStream
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Error)]
        [DispIdAttribute(248)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern int OpenRepFromStream([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] AcReport.IAcNetStream aStream, [InAttribute()] bool IfCompressed);

        /// <summary>
        /// RefreshRegInfo
        /// </summary>
        [DispIdAttribute(249)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void RefreshRegInfo();

        /// <summary>
        /// LoadAptFromURL
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Error)]
        [DispIdAttribute(250)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern int LoadAptFromURL([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string URL);

        /// <summary>
        /// LoadAptFromFile
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Error)]
        [DispIdAttribute(251)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern int LoadAptFromFile([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// OnActivate
        /// </summary>
        public virtual extern event IAcWebClientViewEvents_OnActivateEventHandler OnActivate;

        /// <summary>
        /// OnClick
        /// </summary>
        public virtual extern event IAcWebClientViewEvents_OnClickEventHandler OnClick;

        /// <summary>
        /// OnCreate
        /// </summary>
        public virtual extern event IAcWebClientViewEvents_OnCreateEventHandler OnCreate;

        /// <summary>
        /// OnDblClick
        /// </summary>
        public virtual extern event IAcWebClientViewEvents_OnDblClickEventHandler OnDblClick;

        /// <summary>
        /// OnDestroy
        /// </summary>
        public virtual extern event IAcWebClientViewEvents_OnDestroyEventHandler OnDestroy;

        /// <summary>
        /// OnDeactivate
        /// </summary>
        public virtual extern event IAcWebClientViewEvents_OnDeactivateEventHandler OnDeactivate;

        /// <summary>
        /// OnKeyPress
        /// </summary>
        public virtual extern event IAcWebClientViewEvents_OnKeyPressEventHandler OnKeyPress;

        /// <summary>
        /// OnPaint
        /// </summary>
        public virtual extern event IAcWebClientViewEvents_OnPaintEventHandler OnPaint;
    }


    /// <summary>
    /// Dual interface (FDual with no InterfaceType attribute) of the report view, whose GUID
    /// AcReportViewX reuses. Because it is dual, early-bound calls go through vtable slots in
    /// declaration order, so reordering, inserting or removing members shifts every later slot and
    /// makes calls hit the wrong native method. The same list is mirrored on AcReportViewXClass and
    /// must stay in step with it. get_Font, let_Font and set_Font share DispId -512 and are
    /// SpecialName, so they are the get, put-by-value and put-by-reference accessors of one Font
    /// property, not three separate methods.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("7C4EF436-9303-4653-86B1-7D6BEF0728DC")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAcReportViewX
    {

        /// <summary>
        /// Font
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Interface)]
        [return: ComAliasNameAttribute("stdole.IFontDisp")]
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        stdole.IFontDisp get_Font();

        /// <summary>
        /// Font
        /// </summary>
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void let_Font([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] [ComAliasNameAttribute("stdole.IFontDisp")] stdole.IFontDisp Value);

        /// <summary>
        /// Font
        /// </summary>
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void set_Font([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] [ComAliasNameAttribute("stdole.IFontDisp")] ref stdole.IFontDisp Value);

        /// <summary>
        /// DisableAutoRange
        /// </summary>
        [DispIdAttribute(216)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void DisableAutoRange();

        /// <summary>
        /// EnableAutoRange
        /// </summary>
        [DispIdAttribute(217)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void EnableAutoRange();

        /// <summary>
        /// DrawTextBiDiModeFlagsReadingOnly
        /// </summary>
        [DispIdAttribute(221)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int DrawTextBiDiModeFlagsReadingOnly();

        /// <summary>
        /// InitiateAction
        /// </summary>
        [DispIdAttribute(222)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void InitiateAction();

        /// <summary>
        /// IsRightToLeft
        /// </summary>
        [DispIdAttribute(223)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        bool IsRightToLeft();

        /// <summary>
        /// UseRightToLeftReading
        /// </summary>
        [DispIdAttribute(224)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        bool UseRightToLeftReading();

        /// <summary>
        /// UseRightToLeftScrollBar
        /// </summary>
        [DispIdAttribute(225)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        bool UseRightToLeftScrollBar();

        /// <summary>
        /// SetSubComponent
        /// </summary>
        [DispIdAttribute(226)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetSubComponent([InAttribute()] bool IsSubComponent);

        /// <summary>
        /// ShowDesigner
        /// </summary>
        [DispIdAttribute(228)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ShowDesigner();
    }


    /// <summary>
    /// Source interface the report view fires events through; its GUID is the one named in the
    /// header comment and in ComSourceInterfaces on AcReportViewXClass. It is InterfaceIsIDispatch,
    /// so the control reaches handlers through Invoke by DispId rather than by slot. DispIds 201 to
    /// 205 must therefore match what the control raises, while declaration order does not matter.
    /// Every method is PreserveSig and returns void. OnCanResize and OnConstrainedResize take their
    /// arguments by ref as [In, Out], so values a handler writes, such as a new width or a false
    /// Resize flag, are passed back to the control.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("11146C04-CB45-42E8-B2BC-22BB62C6ED3C")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    public interface IAcReportViewXEvents
    {
        /// <summary>
        /// OnCanResize
        /// </summary>
        [DispIdAttribute(201)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig|MethodImplOptions.InternalCall)]
        void OnCanResize([InAttribute()] [OutAttribute()] ref int NewWidth, [InAttribute()] [OutAttribute()] ref int NewHeight, [InAttribute()] [OutAttribute()] ref bool Resize);

        /// <summary>
        /// OnClick
        /// </summary>
        [DispIdAttribute(202)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig|MethodImplOptions.InternalCall)]
        void OnClick();

        /// <summary>
        /// OnConstrainedResize
        /// </summary>
        [DispIdAttribute(203)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig|MethodImplOptions.InternalCall)]
        void OnConstrainedResize([InAttribute()] [OutAttribute()] ref int MinWidth, [InAttribute()] [OutAttribute()] ref int MinHeight, [InAttribute()] [OutAttribute()] ref int MaxWidth, [InAttribute()] [OutAttribute()] ref int MaxHeight);

        /// <summary>
        /// OnDblClick
        /// </summary>
        [DispIdAttribute(204)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig|MethodImplOptions.InternalCall)]
        void OnDblClick();

        /// <summary>
        /// OnResize
        /// </summary>
        [DispIdAttribute(205)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig|MethodImplOptions.InternalCall)]
        void OnResize();
    }

    
    /// <summary>
    /// Handler type for OnCanResize, matching IAcReportViewXEvents.OnCanResize parameter for
    /// parameter. The three ref arguments arrive holding the control's values, and whatever the
    /// handler assigns is passed back when it returns. For example, setting NewWidth to 300 sends
    /// 300 back in place of the proposed width, and setting Resize to false sends false back.
    /// ComVisible(false) keeps the delegate out of COM's view, since only the .NET side uses it.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IAcReportViewXEvents_OnCanResizeEventHandler([InAttribute()] [OutAttribute()] ref int NewWidth, [InAttribute()] [OutAttribute()] ref int NewHeight, [InAttribute()] [OutAttribute()] ref bool Resize);

    
    /// <summary>
    /// Handler type for OnClick (DispId 202), with no arguments and no result, matching
    /// IAcReportViewXEvents.OnClick. Like the other delegates it is ComVisible(false) because only
    /// managed subscribers use it.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IAcReportViewXEvents_OnClickEventHandler();

    
    /// <summary>
    /// Handler type for OnConstrainedResize, matching IAcReportViewXEvents.OnConstrainedResize in
    /// order: MinWidth, MinHeight, MaxWidth, MaxHeight. Each is a ref [In, Out] int, so a handler
    /// reads the current limits and may overwrite any of them, and the overwritten values are
    /// passed back to the control. Changing the parameter order here without changing the event
    /// interface would swap limits as they pass between the two.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IAcReportViewXEvents_OnConstrainedResizeEventHandler([InAttribute()] [OutAttribute()] ref int MinWidth, [InAttribute()] [OutAttribute()] ref int MinHeight, [InAttribute()] [OutAttribute()] ref int MaxWidth, [InAttribute()] [OutAttribute()] ref int MaxHeight);

    
    /// <summary>
    /// Handler type for OnDblClick (DispId 204), with no arguments, matching
    /// IAcReportViewXEvents.OnDblClick. It is ComVisible(false) like the others.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IAcReportViewXEvents_OnDblClickEventHandler();

    
    /// <summary>
    /// Handler type for OnResize (DispId 205), with no arguments; unlike OnCanResize it carries no
    /// sizes, so a handler that needs the new size must ask the control for it. It is
    /// ComVisible(false) like the other delegates.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IAcReportViewXEvents_OnResizeEventHandler();

    /// <summary>
    /// AcReportViewX is the interface that `new AcReportViewX()` creates through CoClass. It joins
    /// the control's methods and its .NET events; its GUID is that of IAcReportViewX.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("7C4EF436-9303-4653-86B1-7D6BEF0728DC")]
    [CoClassAttribute(typeof(AcReportViewXClass))]
    public interface AcReportViewX : IAcReportViewX, IAcReportViewXEvents_Event
    {
    }


    /// <summary>
    /// IAcReportViewXEvents_Event gives the .NET events of the control, one for each method of
    /// IAcReportViewXEvents, each typed by its delegate above. The runtime reads ComEventInterface
    /// to find the provider that connects a handler to the control.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(IAcReportViewXEvents), typeof(IAcReportViewXEvents_EventProvider))]
    [ComVisibleAttribute(false)]
    public interface IAcReportViewXEvents_Event
    {

        /// <summary>
        /// OnCanResize
        /// </summary>
        event IAcReportViewXEvents_OnCanResizeEventHandler OnCanResize;

        /// <summary>
        /// OnClick
        /// </summary>
        event IAcReportViewXEvents_OnClickEventHandler OnClick;

        /// <summary>
        /// OnConstrainedResize
        /// </summary>
        event IAcReportViewXEvents_OnConstrainedResizeEventHandler OnConstrainedResize;

        /// <summary>
        /// OnDblClick
        /// </summary>
        event IAcReportViewXEvents_OnDblClickEventHandler OnDblClick;

        /// <summary>
        /// OnResize
        /// </summary>
        event IAcReportViewXEvents_OnResizeEventHandler OnResize;
    }
    
    /// <summary>
    /// Dual interface of the web-client viewer, whose GUID AcWebClientView reuses. Early-bound
    /// calls use vtable slots in declaration order, so the member order must stay as it is and must
    /// match AcWebClientViewClass. The DispIds are not contiguous: 220 and 221, 223, and 243 to 247
    /// are absent. Late-bound callers must use the listed numbers and must not count positions.
    /// OpenRepFromFile and OpenRepFromURL pass the path or URL as a BSTR together with a
    /// compression flag. OpenRepFromStream takes an AcReport.IAcNetStream interface instead and
    /// returns an error-code int that callers have to check.
    /// </summary>
    [ComImportAttribute()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [GuidAttribute("4B3333D2-DD4C-4BD9-8517-7C4E93E9DA98")]
    public interface IAcWebClientView
    {

        /// <summary>
        /// Font
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Interface)]
        [return: ComAliasNameAttribute("stdole.IFontDisp")]
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        stdole.IFontDisp get_Font();

        /// <summary>
        /// Font
        /// </summary>
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void let_Font([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] [ComAliasNameAttribute("stdole.IFontDisp")] stdole.IFontDisp Value);

        /// <summary>
        /// Font
        /// </summary>
        [SpecialNameAttribute()]
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void set_Font([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] [ComAliasNameAttribute("stdole.IFontDisp")] ref stdole.IFontDisp Value);

        /// <summary>
        /// OpenRepFromFile
        /// </summary>
        [DispIdAttribute(218)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void OpenRepFromFile([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string AFileName, [InAttribute()] bool AIfCompressed);

        /// <summary>
        /// OpenRepFromURL
        /// </summary>
        [DispIdAttribute(219)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void OpenRepFromURL([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string AURL, [InAttribute()] bool AIfCompressed);

        /// <summary>
        /// ShowDesigner
        /// </summary>
        [DispIdAttribute(222)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ShowDesigner();

        /// <summary>
        /// ShowOpenDlg
        /// </summary>
        [DispIdAttribute(224)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ShowOpenDlg();

        /// <summary>
        /// ShowSaveDlg
        /// </summary>
        [DispIdAttribute(225)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ShowSaveDlg();

        /// <summary>
        /// ShowPageSetDlg
        /// </summary>
        [DispIdAttribute(226)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ShowPageSetDlg();

        /// <summary>
        /// EditCurPage
        /// </summary>
        [DispIdAttribute(227)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void EditCurPage();

        /// <summary>
        /// ShowExportToExcelDlg
        /// </summary>
        [DispIdAttribute(228)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ShowExportToExcelDlg();

        /// <summary>
        /// ShowPrintDlg
        /// </summary>
        [DispIdAttribute(229)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ShowPrintDlg();

        /// <summary>
        /// PrintReport
        /// </summary>
        [DispIdAttribute(230)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void PrintReport();

        /// <summary>
        /// PrintCurPage
        /// </summary>
        [DispIdAttribute(231)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void PrintCurPage();

        /// <summary>
        /// StopPrepare
        /// </summary>
        [DispIdAttribute(232)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void StopPrepare();

        /// <summary>
        /// SetToPageSize
        /// </summary>
        [DispIdAttribute(233)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetToPageSize();

        /// <summary>
        /// ZoomIn
        /// </summary>
        [DispIdAttribute(234)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ZoomIn();

        /// <summary>
        /// ZoomOut
        /// </summary>
        [DispIdAttribute(235)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ZoomOut();

        /// <summary>
        /// GotoPage
        /// </summary>
        [DispIdAttribute(236)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GotoPage([InAttribute()] int PageIndex);

        /// <summary>
        /// GotoNextPage
        /// </summary>
        [DispIdAttribute(237)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GotoNextPage();

        /// <summary>
        /// GotoPriorPage
        /// </summary>
        [DispIdAttribute(238)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GotoPriorPage();

        /// <summary>
        /// GotoFirstPage
        /// </summary>
        [DispIdAttribute(239)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GotoFirstPage();

        /// <summary>
        /// GotoLastPage
        /// </summary>
        [DispIdAttribute(240)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GotoLastPage();

        /// <summary>
        /// GetPagesCount
        /// </summary>
        [DispIdAttribute(241)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int GetPagesCount();

        /// <summary>
        /// GetCurPageIndex
        /// </summary>
        [DispIdAttribute(242)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int GetCurPageIndex();

        /// <summary>
        /// OpenRepFromStream
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Error)]
        [DispIdAttribute(248)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int OpenRepFromStream([InAttribute()] [MarshalAsAttribute(UnmanagedType.Interface)] AcReport.IAcNetStream aStream, [InAttribute()] bool IfCompressed);

        /// <summary>
        /// RefreshRegInfo
        /// </summary>
        [DispIdAttribute(249)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void RefreshRegInfo();

        /// <summary>
        /// LoadAptFromURL
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Error)]
        [DispIdAttribute(250)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int LoadAptFromURL([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string URL);

        /// <summary>
        /// LoadAptFromFile
        /// </summary>
        [return: MarshalAsAttribute(UnmanagedType.Error)]
        [DispIdAttribute(251)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int LoadAptFromFile([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string FileName);
    }


    /// <summary>
    /// AcWebClientView is the interface that `new AcWebClientView()` creates through CoClass. It
    /// joins the control's methods and its .NET events; its GUID is that of IAcWebClientView.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("4B3333D2-DD4C-4BD9-8517-7C4E93E9DA98")]
    [CoClassAttribute(typeof(AcWebClientViewClass))]
    public interface AcWebClientView : IAcWebClientView, IAcWebClientViewEvents_Event
    {
    }
}
