/*
 * Wraps a COM button control, identified by its CLSID, as a Windows Forms control through AxHost.
 * Property accessors and get_Font forward to the interface pointer `ocx`, converting OLE colors,
 * pictures and fonts to and from their managed forms on the way. `ocx` is null until
 * AttachInterfaces fills it from GetOcx, and every forwarded member throws
 * InvalidActiveXStateException until then. CreateSink connects an AxSPButtonEventMulticaster to
 * the control's event interface, and RaiseOnClickEvent passes click notifications on to handlers
 * added through ClickEvent. DetachSink drops that connection again.
 */
namespace AxAutomationToolKit
{
	using System;
	using System.ComponentModel;
	using System.Drawing;
	using System.Windows.Forms;
	using System.Runtime.InteropServices;
	
	/// <summary>
	/// AxSPButton
	/// </summary>
	[AxHost.Clsid("{aa8ffa5d-8205-446a-98e3-048662415f1d}")]
	[DesignTimeVisible(true)]
	[DefaultEvent("ClickEvent")]	
	public class AxSPButton : AxHost
	{
		/// <summary>
		/// Stays null until AttachInterfaces casts the result of GetOcx, and also when that cast
		/// fails, since the failure is swallowed.
		/// </summary>
		private AutomationToolKit._SPButton ocx = null;
		/// <summary>
		/// Kept in a field so the sink object stays referenced for as long as the connection point
		/// holds it.
		/// </summary>
		private AxSPButtonEventMulticaster eventMulticaster = null;
		/// <summary>
		/// Unset if CreateSink failed or never ran; DetachSink relies on its catch block to cover
		/// that case.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
	
		/// <summary>
		/// The base constructor receives the same CLSID as the class attribute, which AxHost uses
		/// to create the COM control.
		/// </summary>
		public AxSPButton() : base("AA8FFA5D-8205-446A-98E3-048662415F1D")
		{
		}
		
		/// <summary>
		///  CtlText Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027084)]
		public virtual string CtlText
		{
			get
			{
				// Every property uses this guard: before AttachInterfaces has set `ocx`, reads and
				// writes throw instead of reaching the control.
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("CtlText", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// Reads the control's own Text, which is separate from the Text property this
				// wrapper inherits from Control.
				return ocx.Text;
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("CtlText", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Text = value;
			}
		}
	
		/// <summary>
		///  ToolTipTextX Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027083)]
		public virtual string  ToolTipTextX
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("ToolTipTextX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ToolTipTextX;
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("ToolTipTextX", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ToolTipTextX = value;
			}
		}
	
		/// <summary>
		///  TextColorOn Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027082)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color TextColorOn
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("TextColorOn", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// The control stores colors as OLE color values (aliased to UInt32);
				// GetColorFromOleColor maps them to Color, so an OLE value of 0x000000FF (red in
				// the low byte) comes back as red.
				return AxHost.GetColorFromOleColor(ocx.TextColorOn);
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("TextColorOn", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// The reverse conversion turns a Color into an OLE color before it is stored, so
				// the other color properties round-trip in the same way.
				ocx.TextColorOn = AxHost.GetOleColorFromColor(value);
			}
		}
	
		/// <summary>
		///  TextColorOff Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027081)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color TextColorOff
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("TextColorOff", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return AxHost.GetColorFromOleColor(ocx.TextColorOff);
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("TextColorOff", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TextColorOff = AxHost.GetOleColorFromColor(value);
			}
		}
	
		/// <summary>
		///  CtlBackColor Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027080)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color CtlBackColor
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// Forwards to the control's BackColor, not the BackColor this wrapper inherits
				// from Control.
				return AxHost.GetColorFromOleColor(ocx.BackColor);
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BackColor = AxHost.GetOleColorFromColor(value);
			}
		}
	
		/// <summary>
		///  CtlEnabled Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027079)]
		public virtual bool CtlEnabled
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// Reads the control's Enabled flag, which is separate from the wrapper's inherited
				// Enabled.
				return ocx.Enabled;
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Enabled = value;
			}
		}
	
		/// <summary>
		///  Style Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027078)]
		public virtual AutomationToolKit.EnumStyle Style
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Style;
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Style = value;
			}
		}
	
		/// <summary>
		///  BorderStyle Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027077)]
		public virtual AutomationToolKit.EnumBorder2 BorderStyle
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.BorderStyle;
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BorderStyle = value;
			}
		}
	
		/// <summary>
		///  StateOn Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027076)]
		public virtual bool StateOn
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("StateOn", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.StateOn;
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("StateOn", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.StateOn = value;
			}
		}
	
		/// <summary>
		///  ToggleMode Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027075)]
		public virtual bool ToggleMode
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("ToggleMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ToggleMode;
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("ToggleMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ToggleMode = value;
			}
		}
	
		/// <summary>
		///  PanelColor Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027073)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color PanelColor
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("PanelColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return AxHost.GetColorFromOleColor(ocx.PanelColor);
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("PanelColor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.PanelColor = AxHost.GetOleColorFromColor(value);
			}
		}
	
		/// <summary>
		///  Picture Property 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1745027072)]
		[System.Runtime.InteropServices.ComAliasName("stdole.StdPicture")]
		public virtual System.Drawing.Image Picture
		{
			get
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// The control holds an OLE picture, which GetPictureFromIPicture converts to a
				// managed Image.
				return AxHost.GetPictureFromIPicture(ocx.Picture);
			}
			set
			{
				if (ocx == null) 
				{ 
					throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// GetIPictureFromPicture returns a general object, so it is cast to StdPicture,
				// the type the control's Picture property takes.
				ocx.Picture = (stdole.StdPicture)AxHost.GetIPictureFromPicture(value);
			}
		}
	
		/// <summary>
		/// A method rather than a property, and it only reads; the getter throws with MethodInvoke
		/// as its invoke kind when `ocx` is null.
		/// </summary>
		public virtual System.Drawing.Font get_Font()
		{
			if (ocx == null) 
			{ 
				throw new AxHost.InvalidActiveXStateException("get_Font", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The control returns its font as an OLE StdFont, which GetFontFromIFont turns into a
			// managed Font.
			return AxHost.GetFontFromIFont(ocx.get_Font());
		}
	
		/// <summary>
		///  Click Event 
		/// </summary>
		private System.EventHandler clickEvent = null;
		/// <summary>
		/// Handlers are stored in the private `clickEvent` delegate and are invoked only through
		/// RaiseOnClickEvent.
		/// </summary>
		public event System.EventHandler ClickEvent
		{
			// Synchronized add and remove lock on this instance, so concurrent subscriptions do
			// not lose one another's handlers.
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				clickEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				clickEvent -= value;
			}
		}
	
	
		/// <summary>
		/// Called to create the events sink for receiving events.
		/// </summary>
		protected override void CreateSink()
		{
			try 
			{
				// The multicaster is given this wrapper so that the events it receives can be
				// routed back to it.
				eventMulticaster = new AxSPButtonEventMulticaster(this);
				// Connects the sink to the control's `__SPButton` connection point. Because it
				// uses `ocx`, this only succeeds after AttachInterfaces has set `ocx`. Any failure
				// is swallowed, so the control still works, but no click events arrive.
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(AutomationToolKit.__SPButton));
			}
			catch(Exception)
			{
			}
		}
	
		/// <summary>
		/// Called when disposing.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				// Breaks the connection made in CreateSink. If `cookie` was never assigned, the
				// exception is swallowed, so detaching never throws.
				cookie.Disconnect();
			}
			catch(Exception)
			{
			}
		}
	
		/// <summary>
		/// Called when the wrapper's created and the container wants a reference to the enclosed ActiveX control.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				// GetOcx returns the underlying COM object, and this cast to `_SPButton` is what
				// makes every property usable. If the cast fails, `ocx` stays null and later calls
				// throw InvalidActiveXStateException.
				ocx = (AutomationToolKit._SPButton)GetOcx();
			}
			catch(Exception)
			{
			}
		}
	
		/// <summary>
		/// Internal, so code in this assembly can raise ClickEvent, passing through the sender and
		/// arguments it receives unchanged.
		/// </summary>
		internal void RaiseOnClickEvent(object sender, System.EventArgs e)
		{
			// When no handler is subscribed, the click is ignored.
			if (clickEvent != null)
				clickEvent(sender, e);
		}
	}
}
