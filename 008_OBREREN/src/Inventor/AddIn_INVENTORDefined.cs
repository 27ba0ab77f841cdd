/*
 * Declares the COM interfaces and delegates through which the add-in talks to Inventor: the
 * application and its document events, the add-in site and server contracts, the add-in
 * collection, and the command manager's control definitions. Every interface here is
 * IDispatch-based, so each member call reaches the host by its DispId rather than by vtable
 * position. The InternalCall/Runtime MethodImpl attributes leave every body to the runtime's COM
 * interop. Guid plus TypeIdentifier let these declarations stand in for the host's own types with
 * the same identity, so objects Inventor passes in can be used through them. Control enters when
 * Inventor calls ApplicationAddInServer.Activate with an ApplicationAddInSite. From there its
 * Application leads to ApplicationEvents, ActiveDocument and CommandManager.ControlDefinitions.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace Inventor
{
	#region Interfaces


		#region Inventor.Application
		/// <summary>
		/// The Application class represents the Autodesk Inventor application itself.
		/// </summary>
		[Guid("70109AA0-63C1-11d2-B78B-0060B0EC020B"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeIdentifier]
		[DefaultMember("Type")]
		[ComImport]
		public interface Application
		{
			
            /// <summary>
            /// DispId 0 is the IDispatch default member, which the interface's
            /// DefaultMember("Type") attribute names. Late-bound callers that ask for the object's
            /// value without a member name get this property.
            /// </summary>
            [DispId(0)]
            ObjectTypeEnum Type { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(0)]
			get; }
			/// <summary>
            /// Returns the ApplicationEvents object.
            /// </summary>
            [DispId(50331922)]
            ApplicationEvents ApplicationEvents { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(50331922)]
			get; }
			/// <summary>
            /// Returns the ApplicationAddIns collection.
			/// </summary>
			[DispId(50331941)]
			ApplicationAddIns ApplicationAddIns { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(50331941)]
			get; }
			/// <summary>
			/// Returns the currently active document.
			/// </summary>
			[DispId(50331905)]
			_Document ActiveDocument { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(50331905)]
			get; }
			
			/// <summary>
			/// Returns the CommandManager.
			/// </summary>
			[DispId(50331949)]
			CommandManager CommandManager { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(50331949)]
			get; }
		}
		#endregion
		#region Inventor.ApplicationAddIn
		/// <summary>
        /// Represents an AddIn instance.
		/// </summary>
		[Guid("A0481EEB-2031-11d3-B78D-0060B0F159EF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeIdentifier]
		[ComImport]
		public interface ApplicationAddIn
		{
			/// <summary>
			/// There is no managed body: the call is packed into an IDispatch invoke with this
			/// DispId and carried out by Inventor. A wrong DispId here would reach a different host
			/// member or fail at run time, not at build time.
			/// </summary>
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(50336006)]
			void Activate();
			/// <summary>
			/// Indicates whether the ApplicationAddInServer is currently loaded, on or off
			/// </summary>
			[DispId(50336004)]
			bool Activated { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(50336004)]
			get; }
			
			/// <summary>
			/// Marshalled as a bare IDispatch, so whatever the add-in exposes can only be used
			/// late-bound through this property.
			/// </summary>
			[DispId(50336005)]
			object Automation { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			[DispId(50336005)]
			get; }
		}
		#endregion
		#region Inventor.ApplicationAddIns
		/// <summary>
		/// This class contains the set of AddIns which are loaded by Inventor.
		/// </summary>
        [Guid("A0481EEA-2031-11d3-B78D-0060B0F159EF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeIdentifier]
		[ComImport]
		public interface ApplicationAddIns : System.Collections.IEnumerable
		{
			/// <summary>
			/// Returns the ApplicationAddIn object associated with the specific Index.
			/// </summary>
			[IndexerName("ItemById")]
			[DispId(50335746)]
			ApplicationAddIn this[[In, MarshalAs(UnmanagedType.BStr)] string ClientId] { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(50335746)]
			get; }
		}
		#endregion

		#region Inventor.ApplicationAddInServer

        /// <summary>
        /// Represents an AddIn's communication interface and must be exposed so that
        /// the Inventor application can call its methods.
        /// </summary>
        [Guid("E3571293-DB40-11d2-B783-0060B0F159EF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeIdentifier]
		[ComImport]
		public interface ApplicationAddInServer
		{
            /// <summary>
            /// Inventor calls this on the add-in when it loads it; StandardAddInServer implements
            /// it by taking the Application from the site and hooking document events. The site
            /// arrives as an interface pointer and FirstTime as a plain boolean.
            /// </summary>
            [DispId(50336257)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			void Activate([In, MarshalAs(UnmanagedType.Interface)] ApplicationAddInSite AddInSiteObject, [In] bool FirstTime);
			/// <summary>
			/// StandardAddInServer uses this call to unsubscribe the handlers that Activate
			/// attached, so the two must stay in step.
			/// </summary>
			[DispId(50336258)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			void Deactivate();
			
			/// <summary>
			/// Receives an integer command id; StandardAddInServer's implementation does nothing
			/// with it.
			/// </summary>
			[DispId(50336259)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			void ExecuteCommand(int CommandID);
			/// <summary>
			/// Returned as IDispatch; StandardAddInServer returns null here, so no API of its own
			/// is offered.
			/// </summary>
			[DispId(50336260)]
			object Automation { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			[DispId(50336260)]
			get; }
		}
		#endregion
		#region Inventor.ApplicationAddInSite
		/// <summary>
		/// This class is exposed by the AddIn and implemented by Inventor. The AddIn
		/// can access this object to obtain information about the client it was loaded by.
		/// </summary>
		[Guid("E3571299-DB40-11d2-B783-0060B0F159EF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeIdentifier]
		[DefaultMember("Type")]
		[ComImport]
		public interface ApplicationAddInSite
		{
            /// <summary>
            /// Same DispId 0 default member as on Application; DefaultMember("Type") points at it.
            /// </summary>
            [DispId(0)]
            ObjectTypeEnum Type { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(0)]
			get; }
			/// <summary>
			/// StandardAddInServer.Activate reads this once and keeps the result for all later
			/// event handling.
			/// </summary>
			[DispId(50336769)]
			Application Application { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(50336769)]
			get; }
		}
		#endregion
		#region Inventor.ApplicationEventsSink_OnActivateDocumentEventHandler
        /// <summary>
        /// Handler shape for document activation. HandlingCode is an out parameter, so every
        /// handler must assign it on every path before returning. BeforeOrAfter tells which phase
        /// of the event the call belongs to. Unlike the interfaces, this delegate is matched to the
        /// host's type by the scope and name given in TypeIdentifier.
        /// </summary>
        [TypeIdentifier("D98A091D-3A0F-4C3E-B36E-61F62068D488", "Inventor.ApplicationEventsSink_OnActivateDocumentEventHandler")]
		public delegate void ApplicationEventsSink_OnActivateDocumentEventHandler([In, MarshalAs(UnmanagedType.Interface)] Inventor._Document DocumentObject, [In] EventTimingEnum BeforeOrAfter, [In, MarshalAs(UnmanagedType.Interface)] Inventor.NameValueMap Context, out HandlingCodeEnum HandlingCode);
		#endregion
		#region Inventor.ApplicationEventsSink_OnCloseDocumentEventHandler
		/// <summary>
		/// Like the activate handler, but it also carries FullDocumentName as a BSTR string next to
		/// the document object.
		/// </summary>
		[TypeIdentifier("D98A091D-3A0F-4C3E-B36E-61F62068D488", "Inventor.ApplicationEventsSink_OnCloseDocumentEventHandler")]
		public delegate void ApplicationEventsSink_OnCloseDocumentEventHandler([In, MarshalAs(UnmanagedType.Interface)] Inventor._Document DocumentObject, [In, MarshalAs(UnmanagedType.BStr)] string FullDocumentName, [In] EventTimingEnum BeforeOrAfter, [In, MarshalAs(UnmanagedType.Interface)] Inventor.NameValueMap Context, out HandlingCodeEnum HandlingCode);
		#endregion
		#region Inventor.ApplicationEventsSink_OnNewDocumentEventHandler
        /// <summary>
        /// Same parameter list as the activate handler: document, timing, context map and the out
        /// HandlingCode.
        /// </summary>
        [TypeIdentifier("D98A091D-3A0F-4C3E-B36E-61F62068D488", "Inventor.ApplicationEventsSink_OnNewDocumentEventHandler")]
		public delegate void ApplicationEventsSink_OnNewDocumentEventHandler([In, MarshalAs(UnmanagedType.Interface)] Inventor._Document DocumentObject, [In] EventTimingEnum BeforeOrAfter, [In, MarshalAs(UnmanagedType.Interface)] Inventor.NameValueMap Context, out HandlingCodeEnum HandlingCode);
		#endregion
		#region Inventor.ApplicationEventsSink_OnOpenDocumentEventHandler
        /// <summary>
        /// Carries the full document name as a BSTR, like the close handler.
        /// </summary>
        [TypeIdentifier("D98A091D-3A0F-4C3E-B36E-61F62068D488", "Inventor.ApplicationEventsSink_OnOpenDocumentEventHandler")]
		public delegate void ApplicationEventsSink_OnOpenDocumentEventHandler([In, MarshalAs(UnmanagedType.Interface)] Inventor._Document DocumentObject, [In, MarshalAs(UnmanagedType.BStr)] string FullDocumentName, [In] EventTimingEnum BeforeOrAfter, [In, MarshalAs(UnmanagedType.Interface)] Inventor.NameValueMap Context, out HandlingCodeEnum HandlingCode);
		#endregion
		#region Inventor.ApplicationEventsSink_OnSaveDocumentEventHandler
        /// <summary>
        /// Same parameter list as the new-document handler; StandardAddInServer's save handler
        /// gates both phases on the active document.
        /// </summary>
        [TypeIdentifier("D98A091D-3A0F-4C3E-B36E-61F62068D488", "Inventor.ApplicationEventsSink_OnSaveDocumentEventHandler")]
		public delegate void ApplicationEventsSink_OnSaveDocumentEventHandler([In, MarshalAs(UnmanagedType.Interface)] Inventor._Document DocumentObject, [In] EventTimingEnum BeforeOrAfter, [In, MarshalAs(UnmanagedType.Interface)] Inventor.NameValueMap Context, out HandlingCodeEnum HandlingCode);
		#endregion
		#region Inventor.CommandManager
		/// <summary>
		/// The CommandManager object provides access to all of the Controls collections.
		/// </summary>
        [Guid("9c88d3a9-c3eb-11d3-b79e-0060b0f159ef"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeIdentifier]
		[DefaultMember("Type")]
		[ComImport]
		public interface CommandManager
		{
			/// <summary>
			/// Returns the ControlDefinitions collection.
			/// </summary>
			[DispId(50344733)]
			ControlDefinitions ControlDefinitions { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(50344733)]
			get; }
            /// <summary>
            /// DispId 0 default member, named by the interface's DefaultMember("Type").
            /// </summary>
            [DispId(0)]
            ObjectTypeEnum Type { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(0)]
			get; }
		}
		#endregion
		#region Inventor.ControlDefinition
		/// <summary>
		/// The ControlDefinition object.
		/// </summary>
		[Guid("1ABBBF4A-8946-4a44-BFAE-F3200B41AA40"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeIdentifier]
		[ComImport]
		public interface ControlDefinition
		{
			
			/// <summary>
			/// clsCheckApps.execButton calls this after looking the definition up by internal name,
			/// so a RunButton job ends here.
			/// </summary>
			[DispId(50371089)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			void Execute();
		}
		#endregion
		#region Inventor.ControlDefinitions
		/// <summary>
		/// This class is a collection of ControlDefinition objects.
		/// </summary>
        [Guid("B9D982C4-3FFF-4796-AD6D-C6D1F16D7BA9"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeIdentifier]
		[ComImport]
		public interface ControlDefinitions : System.Collections.IEnumerable
		{
			/// <summary>
			/// Returns the ControlDefinition object at the specified index.
			/// </summary>
            [DispId(0)]
            ControlDefinition this[[In, MarshalAs(UnmanagedType.Struct)] object Index] { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(0)]
			get; }
		}
		#endregion


	#endregion

}
