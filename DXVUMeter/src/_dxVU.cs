/*
 * Declares the COM interface through which managed code drives a VU meter control. It sets colors,
 * meter count, orientation, quality, style, resolution, file name and background, starts and stops
 * metering, recording and playback, and lists sound drivers by index. Each property is a get_/set_
 * method pair sharing one DispId, and every setter takes its value by ref.
 */
namespace DXVUMeter
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	///   Interface dxVU
	/// </summary>
	[ComImport]
	[Guid("A1177E04-EA25-4FA7-8A13-6465683F0E42")]
	[TypeLibType(4304)]
	public interface _dxVU
	{
		/// <summary>
		/// A ComImport interface with no InterfaceType attribute is treated as dual, so calls
		/// through the vtable follow the order in which members are declared. Reordering, inserting
		/// or removing members would route calls to the wrong slots.
		/// </summary>
		[SpecialName]
		[DispId(1745027183)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		uint get_BackgroundColor();

		/// <summary>
		/// The new value is passed by ref, as the signature declares, so callers must pass a
		/// variable rather than a literal. The color is an OLE_COLOR carried as a uint.
		/// </summary>
		[SpecialName]
		[DispId(1745027183)]
		void set_BackgroundColor(
			[In] [Out] [ComAliasName("stdole.OLE_COLOR")] ref uint p0);

		[SpecialName]
		[DispId(1745027182)]
		short get_NumVUs();

		[SpecialName]
		[DispId(1745027182)]
		void set_NumVUs([In] [Out] ref short p0);

		[DispId(1610809456)]
		void StartVU();

		[DispId(1610809457)]
		void StopVU();

		[DispId(1610809458)]
		void StartRecording(
			[In] [Out] [Optional] ref int Seconds);

		[DispId(1610809459)]
		void StopRecording();

		[DispId(1610809460)]
		void StartPlaying([In] [Out] [Optional] ref bool PlayLooped);

		[DispId(1610809461)]
		void StopPlaying();

		[SpecialName]
		[DispId(1745027180)]
		OrientationConstants get_Orientation();

		[SpecialName]
		[DispId(1745027180)]
		void set_Orientation([In] [Out] ref OrientationConstants p0);

		[DispId(1610809476)]
		void GetFileQuality();

		[SpecialName]
		[DispId(1745027179)]
		QualityConstants get_Quality();

		[SpecialName]
		[DispId(1745027179)]
		void set_Quality([In] [Out] ref QualityConstants p0);

		[SpecialName]
		[DispId(1745027178)]
		StyleConstants get_Style();

		[SpecialName]
		[DispId(1745027178)]
		void set_Style([In] [Out] ref StyleConstants p0);

		[SpecialName]
		[DispId(1745027177)]
		ResolutionConstants get_Resolution();

		[SpecialName]
		[DispId(1745027177)]
		void set_Resolution([In] [Out] ref ResolutionConstants p0);

		/// <summary>
		/// Strings cross the boundary as BSTRs. The marshaler converts them to and from .NET
		/// strings and frees the returned BSTR after copying it.
		/// </summary>
		[SpecialName]
		[DispId(1745027175)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_FileName();

		[SpecialName]
		[DispId(1745027175)]
		void set_FileName(
			[In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

		/// <summary>
		/// Unlike the other pairs, the setter comes before the getter here. Because this order
		/// fixes their vtable slots, it must stay as it is.
		/// </summary>
		[SpecialName]
		[DispId(1745027174)]
		void set_EnableRendering([In] [Out] ref bool p0);

		[SpecialName]
		[DispId(1745027174)]
		bool get_EnableRendering();

		[SpecialName]
		[DispId(1745027173)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_Background();

		[SpecialName]
		[DispId(1745027173)]
		void set_Background(
			[In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

		[SpecialName]
		[DispId(1745027172)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		uint get_RedOFF();

		[SpecialName]
		[DispId(1745027172)]
		void set_RedOFF(
			[In] [Out] [ComAliasName("stdole.OLE_COLOR")] ref uint p0);

		[SpecialName]
		[DispId(1745027171)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		uint get_RedON();

		[SpecialName]
		[DispId(1745027171)]
		void set_RedON([In] [Out] [ComAliasName("stdole.OLE_COLOR")] ref uint p0);

		[SpecialName]
		[DispId(1745027170)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		uint get_GreenOFF();

		[SpecialName]
		[DispId(1745027170)]
		void set_GreenOFF(
			[In] [Out] [ComAliasName("stdole.OLE_COLOR")] ref uint p0);

		[SpecialName]
		[DispId(1745027169)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		uint get_GreenON();

		[SpecialName]
		[DispId(1745027169)]
		void set_GreenON(
			[In] [Out] [ComAliasName("stdole.OLE_COLOR")] ref uint p0);

		[SpecialName]
		[DispId(1745027168)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		uint get_YellowOFF();

		[SpecialName]
		[DispId(1745027168)]
		void set_YellowOFF(
			[In] [Out] [ComAliasName("stdole.OLE_COLOR")] ref uint p0);

		[SpecialName]
		[DispId(1745027167)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		uint get_YellowON();

		[SpecialName]
		[DispId(1745027167)]
		void set_YellowON(
			[In] [Out] [ComAliasName("stdole.OLE_COLOR")] ref uint p0);

		/// <summary>
		/// The three sound driver members are read-only and indexed. Each takes the driver index
		/// idx and has no matching setter.
		/// </summary>
		[SpecialName]
		[DispId(1745027163)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_SoundDriverName([In] int idx);

		[SpecialName]
		[DispId(1745027162)]
		SoundDriverTypeConstants get_SoundDriverType([In] int idx);

		[SpecialName]
		[DispId(1745027161)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_SoundDriverDescription([In] int idx);
	}
}
