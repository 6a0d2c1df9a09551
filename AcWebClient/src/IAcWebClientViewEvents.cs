/*
 * Declares the dispatch-only COM interface through which the view control raises its eight
 * notifications. Each member is reached by DispId through IDispatch. The delegate types in this
 * namespace give each notification a matching .NET handler signature.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	/// <summary>
	/// Because the interface is IDispatch-only, calls bind by the DispId numbers 201 to 208, so
	/// changing a DispId breaks the match with the COM side.
	/// </summary>
	[ComImport]
	[Guid("4921FFA7-E66D-45FF-AC1B-3D540B57AA6B")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface IAcWebClientViewEvents
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(201)]
		void OnActivate();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(202)]
		void OnClick();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(203)]
		void OnCreate();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(204)]
		void OnDblClick();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(205)]
		void OnDestroy();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(206)]
		void OnDeactivate();

		/// <summary>
		/// Key is marshaled in and out by reference, so a handler can read the key code and
		/// overwrite it before the call returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(207)]
		void OnKeyPress([In][Out] ref short Key);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(208)]
		void OnPaint();
	}
}
