/*
 * Declares COM interop interfaces for the TAPI3Lib type library: collections, calling cards,
 * call-forwarding settings, a dispatch mapper, digit and file-terminal events, file tracks and
 * tone descriptions. Each interface is marked ComImport with a fixed Guid. The runtime therefore
 * wraps a native object and routes each call through its vtable in declaration order, and the
 * InternalCall markers say the runtime supplies every body. The two derived interfaces,
 * ITCollection2 and ITForwardInformation2, declare all base members again with new, in base order,
 * before their own members. Strings cross as BSTRs, collection items as VARIANTs, and enumeration
 * goes through a custom marshaler that turns the native enumerator into an IEnumerator.
 */
namespace TAPI3Lib
{
	#pragma warning disable 1591
	/// <summary>
	/// Read-only COM collection: Count and the default indexer give access by position, and
	/// GetEnumerator lets foreach walk the items. TypeLibType 4160 combines the dispatchable and
	/// dual flags, so callers can reach it through the vtable or through IDispatch by DispId. Keep
	/// the member order, because the vtable slots follow declaration order.
	/// </summary>
	[System.Runtime.InteropServices.Guid("5EC5ACF2-9C02-11D0-8362-00AA003CCABD")]
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	public interface ITCollection : System.Collections.IEnumerable
	{
		[System.Runtime.InteropServices.DispId(1610743808)]
		int Count
		{
			[System.Runtime.InteropServices.DispId(1610743808)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// DispId 0 makes this indexer the default member, so late-bound callers can index the
		/// collection without naming the property. Each item comes back as a VARIANT and is
		/// converted to object, so callers must cast it to whatever interface they expect.
		/// </summary>
		[System.Runtime.InteropServices.DispId(0)]
		object this[[System.Runtime.InteropServices.In] int Index]
		{
			[System.Runtime.InteropServices.DispId(0)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// DispId -4 is the standard new-enumerator id, and TypeLibFunc(1) marks the member
		/// restricted, so scripting hosts do not list it. The custom marshaler wraps the native
		/// variant enumerator in an IEnumerator, which is what makes foreach work. The new modifier
		/// hides IEnumerable.GetEnumerator, so calls use this COM slot.
		/// </summary>
		[System.Runtime.InteropServices.DispId(-4)]
		[System.Runtime.InteropServices.TypeLibFunc(1)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();
	}
	/// <summary>
	/// Extends ITCollection with Add and Remove under its own IID. COM interop does not carry
	/// vtable slots over from a base ComImport interface, so the three base members are declared
	/// again with new, in the same order. Dropping or reordering them would shift Add and Remove
	/// onto the wrong native slots.
	/// </summary>
	[System.Runtime.InteropServices.Guid("E6DDDDA5-A6D3-48FF-8737-D32FC4D95477")]
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	public interface ITCollection2 : ITCollection
	{
		[System.Runtime.InteropServices.DispId(1610743808)]
		new int Count
		{
			[System.Runtime.InteropServices.DispId(1610743808)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(0)]
		new object this[[System.Runtime.InteropServices.In] int Index]
		{
			[System.Runtime.InteropServices.DispId(0)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(-4)]
		[System.Runtime.InteropServices.TypeLibFunc(1)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Inserts pVariant at Index. The value goes out as a VARIANT passed by reference, but the
		/// In attribute means any change the native side makes to it is not copied back into the
		/// caller's variable.
		/// </summary>
		[System.Runtime.InteropServices.DispId(1)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void Add([System.Runtime.InteropServices.In] int Index, [System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pVariant);

		/// <summary>
		/// Removes the item at Index. Nothing on the managed side checks the index, so the native
		/// collection alone handles the indexing base and any out-of-range value.
		/// </summary>
		[System.Runtime.InteropServices.DispId(2)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void Remove([System.Runtime.InteropServices.In] int Index);
	}
	/// <summary>
	/// Read-only view of one calling card: an id, a digit count, an int of options, a name and
	/// three dialing-rule strings. Every property has only a getter, so the card cannot be changed
	/// through this interface.
	/// </summary>
	[System.Runtime.InteropServices.Guid("0C4D8F00-8DDB-11D1-A09E-00805FC147D3")]
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	public interface ITCallingCard
	{
		[System.Runtime.InteropServices.DispId(1)]
		int PermanentCardID
		{
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(2)]
		int NumberOfDigits
		{
			[System.Runtime.InteropServices.DispId(2)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(3)]
		int Options
		{
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// Each string property on this interface comes back as a BSTR that the marshaler converts
		/// to a managed string.
		/// </summary>
		[System.Runtime.InteropServices.DispId(4)]
		string CardName
		{
			[System.Runtime.InteropServices.DispId(4)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(5)]
		string SameAreaDialingRule
		{
			[System.Runtime.InteropServices.DispId(5)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(6)]
		string LongDistanceDialingRule
		{
			[System.Runtime.InteropServices.DispId(6)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(7)]
		string InternationalDialingRule
		{
			[System.Runtime.InteropServices.DispId(7)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}
	}
	/// <summary>
	/// Holds call-forwarding settings: a read-write ring count and, for each forward type, a
	/// destination address and a caller address. SetForwardType writes both addresses for one type.
	/// The ForwardTypeDestination indexer and get_ForwardTypeCaller read them back one at a time,
	/// and GetForwardType reads both in a single call.
	/// </summary>
	[System.Runtime.InteropServices.Guid("449F659E-88A3-11D1-BB5D-00C04FB6809F")]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	[System.Runtime.InteropServices.ComImport]
	public interface ITForwardInformation
	{
		/// <summary>
		/// The only read-write property here. Its getter and setter share DispId 1, as a COM
		/// property get and put pair do.
		/// </summary>
		[System.Runtime.InteropServices.DispId(1)]
		int NumRingsNoAnswer
		{
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}

		/// <summary>
		/// Sets the destination and the caller address for one forward type. Both strings go out as
		/// BSTRs, and ForwardType is a plain int with no enum to constrain it.
		/// </summary>
		[System.Runtime.InteropServices.DispId(2)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void SetForwardType([System.Runtime.InteropServices.In] int ForwardType, [System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pDestAddress, [System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pCallerAddress);

		/// <summary>
		/// A C# type can have only one indexer name. The destination is therefore the indexer,
		/// renamed with IndexerName so its metadata name matches the COM property, while the caller
		/// address is exposed as the plain method get_ForwardTypeCaller.
		/// </summary>
		[System.Runtime.CompilerServices.IndexerName("ForwardTypeDestination")]
		[System.Runtime.InteropServices.DispId(3)]
		string this[[System.Runtime.InteropServices.In] int ForwardType]
		{
			[System.Runtime.InteropServices.DispId(3)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(4)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string get_ForwardTypeCaller([System.Runtime.InteropServices.In] int ForwardType);

		/// <summary>
		/// TypeLibFunc(64) hides this method from type browsers. Both addresses come back as out
		/// BSTRs, so one native call replaces the indexer read plus get_ForwardTypeCaller.
		/// </summary>
		[System.Runtime.InteropServices.DispId(5)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void GetForwardType([System.Runtime.InteropServices.In] int ForwardType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ppDestinationAddress, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ppCallerAddress);

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(6)]
		void Clear();
	}
	/// <summary>
	/// Second version of the forwarding interface. As with ITCollection2, the six base members are
	/// declared again with new, in their original order, so the address-type members added after
	/// them land on the right vtable slots.
	/// </summary>
	[System.Runtime.InteropServices.Guid("5229B4ED-B260-4382-8E1A-5DF3A8A4CCC0")]
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	public interface ITForwardInformation2 : ITForwardInformation
	{
		[System.Runtime.InteropServices.DispId(1)]
		new int NumRingsNoAnswer
		{
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}

		[System.Runtime.InteropServices.DispId(2)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		new void SetForwardType([System.Runtime.InteropServices.In] int ForwardType, [System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pDestAddress, [System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pCallerAddress);

		[System.Runtime.CompilerServices.IndexerName("ForwardTypeDestination")]
		[System.Runtime.InteropServices.DispId(3)]
		new string this[[System.Runtime.InteropServices.In] int ForwardType]
		{
			[System.Runtime.InteropServices.DispId(3)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(4)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		new string get_ForwardTypeCaller([System.Runtime.InteropServices.In] int ForwardType);

		[System.Runtime.InteropServices.DispId(5)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		new void GetForwardType([System.Runtime.InteropServices.In] int ForwardType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ppDestinationAddress, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ppCallerAddress);

		[System.Runtime.InteropServices.DispId(6)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		new void Clear();

		/// <summary>
		/// Works like SetForwardType, but each address carries an int address type. The argument
		/// order is destination, destination type, caller, caller type. Both type arguments are
		/// ints, so swapping them is not caught at compile time.
		/// </summary>
		[System.Runtime.InteropServices.DispId(7)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void SetForwardType2([System.Runtime.InteropServices.In] int ForwardType, [System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pDestAddress, [System.Runtime.InteropServices.In] int DestAddressType, [System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pCallerAddress, [System.Runtime.InteropServices.In] int CallerAddressType);

		/// <summary>
		/// Hidden combined getter that matches SetForwardType2. It returns both addresses and both
		/// address types through out parameters, in the same order as the setter takes them.
		/// </summary>
		[System.Runtime.InteropServices.DispId(8)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void GetForwardType2([System.Runtime.InteropServices.In] int ForwardType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ppDestinationAddress, out int pDestAddressType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ppCallerAddress, out int pCallerAddressType);

		/// <summary>
		/// These two single-value readers for the address types are plain methods rather than
		/// indexers, for the same reason as get_ForwardTypeCaller: the interface already uses its
		/// one indexer name.
		/// </summary>
		[System.Runtime.InteropServices.DispId(9)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int get_ForwardTypeDestinationAddressType([System.Runtime.InteropServices.In] int ForwardType);

		[System.Runtime.InteropServices.DispId(10)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int get_ForwardTypeCallerAddressType([System.Runtime.InteropServices.In] int ForwardType);
	}
	/// <summary>
	/// TypeLibType 4096 carries the dispatchable flag without the dual flag used by the 4160
	/// interfaces in this document. Its single method has no DispId.
	/// </summary>
	[System.Runtime.InteropServices.Guid("E9225295-C759-11D1-A02B-00C04FB6809F")]
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(4096)]
	public interface ITDispatchMapper
	{
		/// <summary>
		/// Takes an interface id as a BSTR string plus an object to map, and returns an object.
		/// Both objects are marshaled as IDispatch, so the argument passed in must implement
		/// IDispatch.
		/// </summary>
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		object QueryDispatchInterface([System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pIID, [System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pInterfaceToMap);
	}
	/// <summary>
	/// Event payload for gathered digits: the call, the digit string, how gathering ended, and two
	/// ints, TickCount and CallbackInstance, which also appear on the other two digit events. All
	/// members are getters only.
	/// </summary>
	[System.Runtime.InteropServices.Guid("E52EC4C1-CBA3-441A-9E6A-93CB909E9724")]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	[System.Runtime.InteropServices.ComImport]
	public interface ITDigitsGatheredEvent
	{
		/// <summary>
		/// Call is marshaled as a COM interface pointer and handed to the caller wrapped as
		/// ITCallInfo.
		/// </summary>
		[System.Runtime.InteropServices.DispId(1)]
		ITCallInfo Call
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(2)]
		string Digits
		{
			[System.Runtime.InteropServices.DispId(2)]
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// GatherTermination is typed as the TAPI_GATHERTERM enum, so the native value arrives
		/// already cast to that enum rather than as a raw int.
		/// </summary>
		[System.Runtime.InteropServices.DispId(3)]
		TAPI_GATHERTERM GatherTermination
		{
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(4)]
		int TickCount
		{
			[System.Runtime.InteropServices.DispId(4)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(5)]
		int CallbackInstance
		{
			[System.Runtime.InteropServices.DispId(5)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}
	}
	/// <summary>
	/// Event payload for digit generation. It matches ITDigitsGatheredEvent except that it has no
	/// digit string and reports its termination as a plain int, so every DispId from 2 on is one
	/// lower.
	/// </summary>
	[System.Runtime.InteropServices.Guid("80D3BFAD-57D9-11D2-A04A-00C04FB6809F")]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	[System.Runtime.InteropServices.ComImport]
	public interface ITDigitGenerationEvent
	{
		[System.Runtime.InteropServices.DispId(1)]
		ITCallInfo Call
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(2)]
		int GenerationTermination
		{
			[System.Runtime.InteropServices.DispId(2)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(3)]
		int TickCount
		{
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(4)]
		int CallbackInstance
		{
			[System.Runtime.InteropServices.DispId(4)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}
	}
	/// <summary>
	/// Event payload for one detected digit. TypeLibType 4352 pairs the dispatchable flag with the
	/// OLE-automation flag instead of the dual flag used by the 4160 interfaces.
	/// </summary>
	[System.Runtime.InteropServices.Guid("80D3BFAC-57D9-11D2-A04A-00C04FB6809F")]
	[System.Runtime.InteropServices.TypeLibType(4352)]
	[System.Runtime.InteropServices.ComImport]
	public interface ITDigitDetectionEvent
	{
		[System.Runtime.InteropServices.DispId(1)]
		ITCallInfo Call
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// The digit arrives as a single byte, unlike the string carried by ITDigitsGatheredEvent,
		/// so callers must convert it themselves if they need text.
		/// </summary>
		[System.Runtime.InteropServices.DispId(2)]
		byte Digit
		{
			[System.Runtime.InteropServices.DispId(2)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(3)]
		int DigitMode
		{
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(4)]
		int TickCount
		{
			[System.Runtime.InteropServices.DispId(4)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(5)]
		int CallbackInstance
		{
			[System.Runtime.InteropServices.DispId(5)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}
	}
	/// <summary>
	/// Event payload for a file terminal: the terminal, its track, the call, the media state and
	/// its cause as enums, and an error value. All members are read-only.
	/// </summary>
	[System.Runtime.InteropServices.Guid("E4A7FBAC-8C17-4427-9F55-9F589AC8AF00")]
	[System.Runtime.InteropServices.TypeLibType(4352)]
	[System.Runtime.InteropServices.ComImport]
	public interface ITFileTerminalEvent
	{
		[System.Runtime.InteropServices.DispId(1)]
		ITTerminal Terminal
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(2)]
		ITFileTrack Track
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(2)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(3)]
		ITCallInfo Call
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(4)]
		TERMINAL_MEDIA_STATE State
		{
			[System.Runtime.InteropServices.DispId(4)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		[System.Runtime.InteropServices.DispId(5)]
		FT_STATE_EVENT_CAUSE Cause
		{
			[System.Runtime.InteropServices.DispId(5)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// MarshalAs(UnmanagedType.Error) marks this int as an HRESULT. Because it is a property
		/// value and not the call's own result, a failure code comes back as a number to inspect
		/// and is not thrown as an exception.
		/// </summary>
		[System.Runtime.InteropServices.DispId(6)]
		int Error
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Error)]
			[System.Runtime.InteropServices.DispId(6)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}
	}
	/// <summary>
	/// One track of a file terminal. ComConversionLoss marks that some native signature on this
	/// interface is not fully expressed in managed terms, which is visible in the Format pair
	/// below.
	/// </summary>
	[System.Runtime.InteropServices.Guid("31CA6EA9-C08A-4BEA-8811-8E9C1BA3EA3A")]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.ComConversionLoss]
	public interface ITFileTrack
	{
		/// <summary>
		/// Format is split into hidden get_ and set_ methods that share DispId 65537. The getter
		/// returns a raw pointer-sized value that the caller must interpret itself.
		/// </summary>
		[System.Runtime.InteropServices.DispId(65537)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		nint get_Format();

		/// <summary>
		/// The setter takes an _AMMediaType structure by reference, marshaled in only, so it is not
		/// symmetric with get_Format, which hands back only a pointer.
		/// </summary>
		[System.Runtime.InteropServices.DispId(65537)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		void set_Format([System.Runtime.InteropServices.In] ref _AMMediaType ppmt);

		[System.Runtime.InteropServices.DispId(65538)]
		ITTerminal ControllingTerminal
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(65538)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// Read-write property; the setter passes the format object to the native side as a COM
		/// interface pointer.
		/// </summary>
		[System.Runtime.InteropServices.DispId(65539)]
		ITScriptableAudioFormat AudioFormatForScripting
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(65539)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(65539)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			[param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			set;
		}

		/// <summary>
		/// A separate read-only property with its own DispId, 65541. It is not the getter of
		/// AudioFormatForScripting, which uses 65539.
		/// </summary>
		[System.Runtime.InteropServices.DispId(65541)]
		ITScriptableAudioFormat EmptyAudioFormatForScripting
		{
			[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
			[System.Runtime.InteropServices.DispId(65541)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}
	}
	/// <summary>
	/// Describes a tone to detect. AppSpecific, Duration and the Frequency indexer are all
	/// read-write ints, and each getter and setter pair shares one DispId.
	/// </summary>
	[System.Runtime.InteropServices.Guid("961F79BD-3097-49DF-A1D6-909B77E89CA0")]
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	public interface ITDetectTone
	{
		[System.Runtime.InteropServices.DispId(1)]
		int AppSpecific
		{
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}

		[System.Runtime.InteropServices.DispId(2)]
		int Duration
		{
			[System.Runtime.InteropServices.DispId(2)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(2)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}

		/// <summary>
		/// IndexerName makes this indexer appear to COM as a parameterized property named
		/// Frequency. Index selects which frequency is read or written, and nothing on the managed
		/// side limits its range.
		/// </summary>
		[System.Runtime.CompilerServices.IndexerName("Frequency")]
		[System.Runtime.InteropServices.DispId(3)]
		int this[[System.Runtime.InteropServices.In] int Index]
		{
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}
	}
	/// <summary>
	/// Describes a custom tone through four read-write ints: Frequency, CadenceOn, CadenceOff and
	/// Volume. Units and ranges are not stated here, so values pass to the native object unchanged.
	/// </summary>
	[System.Runtime.InteropServices.Guid("357AD764-B3C6-4B2A-8FA5-0722827A9254")]
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(4160)]
	public interface ITCustomTone
	{
		[System.Runtime.InteropServices.DispId(1)]
		int Frequency
		{
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(1)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}

		[System.Runtime.InteropServices.DispId(2)]
		int CadenceOn
		{
			[System.Runtime.InteropServices.DispId(2)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(2)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}

		[System.Runtime.InteropServices.DispId(3)]
		int CadenceOff
		{
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(3)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}

		[System.Runtime.InteropServices.DispId(4)]
		int Volume
		{
			[System.Runtime.InteropServices.DispId(4)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
			[System.Runtime.InteropServices.DispId(4)]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[param: System.Runtime.InteropServices.In]
			set;
		}
	}
	#pragma warning restore 1591
}
