/*
 * Puts a SymbolRenderer inside a Windows Forms control so a PDF417 symbol can be configured in the
 * designer's property grid and drawn on screen. Every public property reads and writes through the
 * renderer. Most setters act only when the value differs: they raise a matching Changed event,
 * store the value in the renderer and usually call Invalidate, so the next OnPaint redraws with
 * the new settings. OnPaint passes the Graphics and the client rectangle to the renderer. The
 * image-file, clipboard, drawing and size methods forward their arguments and return the
 * renderer's ErrorCodes unchanged.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Barcodes.Strings;

namespace  Barcodes.PDF417
{

	/// <summary>
	/// Loads the toolbox image from an embedded resource named main.bmp, looked up relative to this
	/// type's assembly and namespace.
	/// </summary>
	[ToolboxBitmap(typeof(PDF417Control), "main.bmp")]
	public class PDF417Control : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize
	{
		
		/// <summary>
		/// Holds every PDF417 setting and does all the drawing. Each property getter below reads
		/// from it, so it must exist before any property or paint call, which the constructor
		/// ensures.
		/// </summary>
		private SymbolRenderer renderer;

		/// <summary>
		/// Sets no property values itself, so the renderer's own defaults become the control's
		/// starting values.
		/// </summary>
		public PDF417Control()
		{
			
			// Created eagerly, not lazily, so OnPaint and every accessor can use renderer without
			// a null check.
			renderer = new SymbolRenderer();

			// Set styles for proper painting
			SetStyle(ControlStyles.Opaque | ControlStyles.ResizeRedraw, true);
		}



		#region ISupportInitialize Members

		/// <summary>
		/// Empty, so there is no batching. When a designer wraps its property assignments in
		/// BeginInit/EndInit, each assignment in between still raises its Changed event and calls
		/// Invalidate at once.
		/// </summary>
		public void BeginInit()
		{
		}

	
		/// <summary>
		/// BeginInit defers nothing, so there is nothing to apply here. The Invalidate calls made
		/// during initialisation only mark the area dirty, and Windows merges them into later paint
		/// messages.
		/// </summary>
		public void EndInit()
		{
		}

		#endregion

		//Carrying out the paint process
		protected override void OnPaint(System.Windows.Forms.PaintEventArgs pe)
		{
			
			// Draws the symbol into the whole client rectangle first. With ControlStyles.Opaque
			// set, the background pass is skipped, so this call is what fills the client area
			// before Paint handlers run.
			renderer.Paint(pe.Graphics, base.ClientRectangle);
			// Raises the Paint event after the renderer has drawn, so handlers attached to Paint
			// draw on top of the symbol, not under it.
			base.OnPaint(pe);
		}

		
#region PDF417 events
		
		/// <summary>
		/// Backing delegate for DataToEncodeChanged; null means there are no subscribers. Every
		/// event in this region uses the same field, accessor and On-method pattern and differs
		/// only in which property setter raises it.
		/// </summary>
		private System.EventHandler dataToEncodeChanged;
		/// <summary>
		/// Browsable(true) with Category("PDF417") lists the event under that heading in the
		/// designer's Events view. The empty Description leaves the grid's help text blank.
		/// </summary>
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler DataToEncodeChanged
		{
			// Synchronized locks the control instance for the duration of the accessor. Two
			// threads adding or removing handlers at once therefore cannot overwrite each other's
			// combined delegate.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				// Delegate.Combine returns a new multicast delegate. Combining null with a handler
				// yields just that handler, and adding the same handler twice makes it run twice
				// per raise.
				this.dataToEncodeChanged = (System.EventHandler) System.Delegate.Combine(this.dataToEncodeChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				// Remove drops only the last matching occurrence. Removing a handler that was
				// never added leaves the field as it was, and removing the last one sets the field
				// back to null.
				this.dataToEncodeChanged = (System.EventHandler) System.Delegate.Remove(this.dataToEncodeChanged, value);
			}
		}

		/// <summary>
		/// Called by the DataToEncode setter before the renderer takes the new value, so a handler
		/// that reads DataToEncode still sees the old string. Because it is protected virtual, an
		/// override that skips the base call silences the event.
		/// </summary>
		protected virtual void OnDataToEncodeChanged()
		{
			// The field stays null until the first handler is added, and invoking a null delegate
			// would throw NullReferenceException.
			if (this.dataToEncodeChanged != null)
			{
				// Sends this control as sender with EventArgs.Empty. Handlers get neither the old
				// nor the new value and must read the property themselves.
				this.dataToEncodeChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler compactionModeChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler CompactionModeChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.compactionModeChanged = (System.EventHandler) System.Delegate.Combine(this.compactionModeChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.compactionModeChanged = (System.EventHandler) System.Delegate.Remove(this.compactionModeChanged, value);
			}
		}

		/// <summary>
		/// Runs while renderer.CompactionMode still holds the previous mode, the same timing as
		/// every other On-method here.
		/// </summary>
		protected virtual void OnCompactionModeChanged()
		{
			if (this.compactionModeChanged != null)
			{
				this.compactionModeChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler errorCorrectionLevelChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler ErrorCorrectionLevelChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.errorCorrectionLevelChanged = (System.EventHandler) System.Delegate.Combine(this.errorCorrectionLevelChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.errorCorrectionLevelChanged = (System.EventHandler) System.Delegate.Remove(this.errorCorrectionLevelChanged, value);
			}
		}

		protected virtual void OnErrorCorrectionLevelChanged()
		{
			if (this.errorCorrectionLevelChanged != null)
			{
				this.errorCorrectionLevelChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler dataColumnsChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler DataColumnsChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.dataColumnsChanged = (System.EventHandler) System.Delegate.Combine(this.dataColumnsChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.dataColumnsChanged = (System.EventHandler) System.Delegate.Remove(this.dataColumnsChanged, value);
			}
		}

		protected virtual void OnDataColumnsChanged()
		{
			if (this.dataColumnsChanged != null)
			{
				this.dataColumnsChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler dataRowsChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler DataRowsChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.dataRowsChanged = (System.EventHandler) System.Delegate.Combine(this.dataRowsChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.dataRowsChanged = (System.EventHandler) System.Delegate.Remove(this.dataRowsChanged, value);
			}
		}

		protected virtual void OnDataRowsChanged()
		{
			if (this.dataRowsChanged != null)
			{
				this.dataRowsChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler compactPDFChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler CompactPDFChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.compactPDFChanged = (System.EventHandler) System.Delegate.Combine(this.compactPDFChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.compactPDFChanged = (System.EventHandler) System.Delegate.Remove(this.compactPDFChanged, value);
			}
		}

		protected virtual void OnCompactPDFChanged()
		{
			if (this.compactPDFChanged != null)
			{
				this.compactPDFChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler quietZoneChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler QuietZoneChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.quietZoneChanged = (System.EventHandler) System.Delegate.Combine(this.quietZoneChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.quietZoneChanged = (System.EventHandler) System.Delegate.Remove(this.quietZoneChanged, value);
			}
		}

		protected virtual void OnQuietZoneChanged()
		{
			if (this.quietZoneChanged != null)
			{
				this.quietZoneChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler y2XRatioChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler Y2XRatioChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.y2XRatioChanged = (System.EventHandler) System.Delegate.Combine(this.y2XRatioChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.y2XRatioChanged = (System.EventHandler) System.Delegate.Remove(this.y2XRatioChanged, value);
			}
		}

		protected virtual void OnY2XRatioChanged()
		{
			if (this.y2XRatioChanged != null)
			{
				this.y2XRatioChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler orientationChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler OrientationChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.orientationChanged = (System.EventHandler) System.Delegate.Combine(this.orientationChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.orientationChanged = (System.EventHandler) System.Delegate.Remove(this.orientationChanged, value);
			}
		}

		protected virtual void OnOrientationChanged()
		{
			if (this.orientationChanged != null)
			{
				this.orientationChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler transparentChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler TransparentChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.transparentChanged = (System.EventHandler) System.Delegate.Combine(this.transparentChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.transparentChanged = (System.EventHandler) System.Delegate.Remove(this.transparentChanged, value);
			}
		}

		protected virtual void OnTransparentChanged()
		{
			if (this.transparentChanged != null)
			{
				this.transparentChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler alignHChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler AlignHChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.alignHChanged = (System.EventHandler) System.Delegate.Combine(this.alignHChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.alignHChanged = (System.EventHandler) System.Delegate.Remove(this.alignHChanged, value);
			}
		}

		protected virtual void OnAlignHChanged()
		{
			if (this.alignHChanged != null)
			{
				this.alignHChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler alignVChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler AlignVChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.alignVChanged = (System.EventHandler) System.Delegate.Combine(this.alignVChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.alignVChanged = (System.EventHandler) System.Delegate.Remove(this.alignVChanged, value);
			}
		}

		protected virtual void OnAlignVChanged()
		{
			if (this.alignVChanged != null)
			{
				this.alignVChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFChanged, value);
			}
		}

		protected virtual void OnMacroPDFChanged()
		{
			if (this.macroPDFChanged != null)
			{
				this.macroPDFChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFSegmentCountChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFSegmentCountChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFSegmentCountChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFSegmentCountChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFSegmentCountChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFSegmentCountChanged, value);
			}
		}

		protected virtual void OnMacroPDFSegmentCountChanged()
		{
			if (this.macroPDFSegmentCountChanged != null)
			{
				this.macroPDFSegmentCountChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFSegmentIdxChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFSegmentIdxChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFSegmentIdxChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFSegmentIdxChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFSegmentIdxChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFSegmentIdxChanged, value);
			}
		}

		protected virtual void OnMacroPDFSegmentIdxChanged()
		{
			if (this.macroPDFSegmentIdxChanged != null)
			{
				this.macroPDFSegmentIdxChanged(this, System.EventArgs.Empty);
			}
		}


		private System.EventHandler macroPDFFileIDChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFFileIDChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFFileIDChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFFileIDChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFFileIDChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFFileIDChanged, value);
			}
		}

		protected virtual void OnMacroPDFFileIDChanged()
		{
			if (this.macroPDFFileIDChanged != null)
			{
				this.macroPDFFileIDChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFFileNameChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFFileNameChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFFileNameChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFFileNameChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFFileNameChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFFileNameChanged, value);
			}
		}

		protected virtual void OnMacroPDFFileNameChanged()
		{
			if (this.macroPDFFileNameChanged != null)
			{
				this.macroPDFFileNameChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFTimeStampChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFTimeStampChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFTimeStampChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFTimeStampChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFTimeStampChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFTimeStampChanged, value);
			}
		}

		protected virtual void OnMacroPDFTimeStampChanged()
		{
			if (this.macroPDFTimeStampChanged != null)
			{
				this.macroPDFTimeStampChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFSenderChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFSenderChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFSenderChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFSenderChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFSenderChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFSenderChanged, value);
			}
		}

		protected virtual void OnMacroPDFSenderChanged()
		{
			if (this.macroPDFSenderChanged != null)
			{
				this.macroPDFSenderChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFAddresseeChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFAddresseeChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFAddresseeChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFAddresseeChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFAddresseeChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFAddresseeChanged, value);
			}
		}

		protected virtual void OnMacroPDFAddresseeChanged()
		{
			if (this.macroPDFAddresseeChanged != null)
			{
				this.macroPDFAddresseeChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFFileSizeChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFFileSizeChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFFileSizeChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFFileSizeChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFFileSizeChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFFileSizeChanged, value);
			}
		}

		protected virtual void OnMacroPDFFileSizeChanged()
		{
			if (this.macroPDFFileSizeChanged != null)
			{
				this.macroPDFFileSizeChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler macroPDFChecksumChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler MacroPDFChecksumChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.macroPDFChecksumChanged = (System.EventHandler) System.Delegate.Combine(this.macroPDFChecksumChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.macroPDFChecksumChanged = (System.EventHandler) System.Delegate.Remove(this.macroPDFChecksumChanged, value);
			}
		}

		protected virtual void OnMacroPDFChecksumChanged()
		{
			if (this.macroPDFChecksumChanged != null)
			{
				this.macroPDFChecksumChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler jpegQualityChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler JPEGQualityChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.jpegQualityChanged = (System.EventHandler) System.Delegate.Combine(this.jpegQualityChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.jpegQualityChanged = (System.EventHandler) System.Delegate.Remove(this.jpegQualityChanged, value);
			}
		}

		/// <summary>
		/// Raised by the JPEGQuality setter, the only property change here that is notified without
		/// a repaint.
		/// </summary>
		protected virtual void OnJPEGQualityChanged()
		{
			if (this.jpegQualityChanged != null)
			{
				this.jpegQualityChanged(this, System.EventArgs.Empty);
			}
		}

		private System.EventHandler freezeEncodeChanged;
		[Localizable(false), Category("PDF417"), Description(""), Browsable(true)]
		public event System.EventHandler FreezeEncodeChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.freezeEncodeChanged = (System.EventHandler) System.Delegate.Combine(this.freezeEncodeChanged, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.freezeEncodeChanged = (System.EventHandler) System.Delegate.Remove(this.freezeEncodeChanged, value);
			}
		}

		/// <summary>
		/// Raised on both freezing and unfreezing. A handler reading FreezeEncode sees the value
		/// from before the switch.
		/// </summary>
		protected virtual void OnFreezeEncodeChanged()
		{
			if (this.freezeEncodeChanged != null)
			{
				this.freezeEncodeChanged(this, System.EventArgs.Empty);
			}
		}

#endregion

#region PDF417 Properies
		#region Optional Symbol Characteristics
		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public string DataToEncode
		{
			get
			{
				// The control keeps no copy of the value, so reading always returns whatever the
				// renderer currently holds.
				return renderer.DataToEncode;
			}
			set
			{
				// String != compares contents, so assigning an equal string does nothing: no event
				// and no repaint. Null and the empty string count as different values, so
				// switching between them goes through.
				if (renderer.DataToEncode != value)
				{
					// The event fires before the assignment below, so subscribers read the
					// previous DataToEncode. Swapping these two lines would change what every
					// handler sees.
					this.OnDataToEncodeChanged();
					renderer.DataToEncode = value;
					// Invalidate only marks the client area as needing a paint. The symbol is
					// redrawn when the paint message arrives, so several property changes in a row
					// can share one repaint.
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public CompactionModes CompactionMode
		{
			get
			{
				return renderer.CompactionMode;
			}
			set
			{
				// Enum values compare by their number. A numeric value cast to CompactionModes
				// that names no member still counts as a change and is forwarded unchecked.
				if (renderer.CompactionMode != value)
				{
					this.OnCompactionModeChanged();
					renderer.CompactionMode = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public ErrorCorrectionLevels ErrorCorrectionLevel
		{
			get
			{
				return renderer.ErrorCorrectionLevel;
			}
			set
			{
				// Follows the same order of guard, event, store and repaint as DataToEncode.
				if (renderer.ErrorCorrectionLevel != value)
				{
					this.OnErrorCorrectionLevelChanged();
					renderer.ErrorCorrectionLevel = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public int DataColumns
		{
			get
			{
				return renderer.DataColumns;
			}
			set
			{
				// Any int, including zero or a negative number, passes to the renderer; the
				// control applies no range check of its own.
				if (renderer.DataColumns != value)
				{
					this.OnDataColumnsChanged();
					renderer.DataColumns = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public int DataRows
		{
			get
			{
				return renderer.DataRows;
			}
			set
			{
				// Set independently of DataColumns. The control does not relate the two, so any
				// pair of values is forwarded as given.
				if (renderer.DataRows != value)
				{
					this.OnDataRowsChanged();
					renderer.DataRows = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public bool CompactPDF
		{
			get
			{
				return renderer.CompactPDF;
			}
			set
			{
				// Only a real flip passes the guard, so setting true twice raises the event once.
				if (renderer.CompactPDF != value)
				{
					this.OnCompactPDFChanged();
					renderer.CompactPDF = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public bool QuietZone
		{
			get
			{
				return renderer.QuietZone;
			}
			set
			{
				if (renderer.QuietZone != value)
				{
					this.OnQuietZoneChanged();
					renderer.QuietZone = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public double Y2XRatio
		{
			get
			{
				return renderer.Y2XRatio;
			}
			set
			{
				// Uses exact double comparison, so 3.0 against 3.0000001 counts as a change. NaN
				// never equals itself, so assigning NaN raises the event and repaints every time,
				// even when the renderer already holds NaN.
				if (renderer.Y2XRatio != value)
				{
					this.OnY2XRatioChanged();
					renderer.Y2XRatio = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public Orientations Orientation
		{
			get
			{
				return renderer.Orientation;
			}
			set
			{
				if (renderer.Orientation != value)
				{
					this.OnOrientationChanged();
					renderer.Orientation = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public bool Transparent
		{
			get
			{
				return renderer.Transparent;
			}
			set
			{
				// Changes only the renderer's flag. The Opaque style set in the constructor stays
				// in force.
				if (renderer.Transparent != value)
				{
					this.OnTransparentChanged();
					renderer.Transparent = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public override System.Drawing.Color BackColor
		{  
			get
			{
				// Reports the renderer's colour, not the base class's stored one; the setter below
				// writes both.
				return renderer.BackColor;
			}
			set
			{
				// The check is against the renderer. Color equality also compares how a colour was
				// made, so Color.Red and Color.FromArgb(255, 255, 0, 0) count as different and
				// cause a write.
				if (renderer.BackColor != value)
				{
					renderer.BackColor = value;
					// Raises no PDF417 event of its own. Assigning base.BackColor raises the
					// standard BackColorChanged instead, but only if the base's stored colour
					// actually differs.
					base.BackColor = value;
					Invalidate();
				}
			}		
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public override System.Drawing.Color ForeColor
		{  
			get
			{
				return renderer.ForeColor;
			}
			set
			{
				if (renderer.ForeColor != value)
				{
					renderer.ForeColor = value;
					// Same as BackColor: the renderer is written first, then the base, whose
					// ForeColorChanged fires only on a real difference there.
					base.ForeColor = value;
					Invalidate();
				}
			}		
		}


		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public HorizontalAlignment AlignH
		{
			get
			{
				return renderer.AlignH;
			}
			set
			{
				if (renderer.AlignH != value)
				{
					this.OnAlignHChanged();
					renderer.AlignH = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public VerticalAlignment AlignV
		{
			get
			{
				return renderer.AlignV;
			}
			set
			{
				// The alignment value only goes to the renderer. Since ResizeRedraw is set,
				// resizing also repaints, and the new client rectangle is passed to Paint, so
				// alignment is applied against the current size.
				if (renderer.AlignV != value)
				{
					this.OnAlignVChanged();
					renderer.AlignV = value;
					Invalidate();
				}
			}
		}


		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public bool MacroPDF
		{
			get
			{
				return renderer.MacroPDF;
			}
			set
			{
				// The macro fields below are forwarded whatever MacroPDF is set to; the control
				// enforces no dependency between them.
				if (renderer.MacroPDF != value)
				{
					this.OnMacroPDFChanged();
					renderer.MacroPDF = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public int MacroPDFSegmentCount
		{
			get
			{
				return renderer.MacroPDFSegmentCount;
			}
			set
			{
				// Nothing here compares this value with MacroPDFSegmentIdx, so the pair is passed
				// on exactly as given.
				if (renderer.MacroPDFSegmentCount != value)
				{
					this.OnMacroPDFSegmentCountChanged();
					renderer.MacroPDFSegmentCount = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public int MacroPDFSegmentIdx
		{
			get
			{
				return renderer.MacroPDFSegmentIdx;
			}
			set
			{
				if (renderer.MacroPDFSegmentIdx != value)
				{
					this.OnMacroPDFSegmentIdxChanged();
					renderer.MacroPDFSegmentIdx = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public string MacroPDFFileID
		{
			get
			{
				return renderer.MacroPDFFileID;
			}
			set
			{
				if (renderer.MacroPDFFileID != value)
				{
					this.OnMacroPDFFileIDChanged();
					renderer.MacroPDFFileID = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public string MacroPDFFileName
		{
			get
			{
				return renderer.MacroPDFFileName;
			}
			set
			{
				// Follows the same string rules as DataToEncode: contents are compared, and null
				// differs from empty.
				if (renderer.MacroPDFFileName != value)
				{
					this.OnMacroPDFFileNameChanged();
					renderer.MacroPDFFileName = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public string MacroPDFTimeStamp
		{
			get
			{
				return renderer.MacroPDFTimeStamp;
			}
			set
			{
				if (renderer.MacroPDFTimeStamp != value)
				{
					this.OnMacroPDFTimeStampChanged();
					renderer.MacroPDFTimeStamp = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public string MacroPDFSender
		{
			get
			{
				return renderer.MacroPDFSender;
			}
			set
			{
				if (renderer.MacroPDFSender != value)
				{
					this.OnMacroPDFSenderChanged();
					renderer.MacroPDFSender = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public string MacroPDFAddressee
		{
			get
			{
				return renderer.MacroPDFAddressee;
			}
			set
			{
				if (renderer.MacroPDFAddressee != value)
				{
					this.OnMacroPDFAddresseeChanged();
					renderer.MacroPDFAddressee = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public int MacroPDFFileSize
		{
			get
			{
				return renderer.MacroPDFFileSize;
			}
			set
			{
				if (renderer.MacroPDFFileSize != value)
				{
					this.OnMacroPDFFileSizeChanged();
					renderer.MacroPDFFileSize = value;
					Invalidate();
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public int MacroPDFChecksum
		{
			get
			{
				return renderer.MacroPDFChecksum;
			}
			set
			{
				// Stored as given; nothing in the control computes or checks it against
				// DataToEncode.
				if (renderer.MacroPDFChecksum != value)
				{
					this.OnMacroPDFChecksumChanged();
					renderer.MacroPDFChecksum = value;
					Invalidate();
				}
			}
		}
		#endregion

		#region Draw Options
		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public int JPEGQuality
		{
			get
			{
				return renderer.JPEGQuality;
			}
			set
			{
				// Unlike the symbol properties, this setter has no Invalidate. The renderer stores
				// the value and the on-screen drawing is not refreshed.
				if (renderer.JPEGQuality != value)
				{
					this.OnJPEGQualityChanged();
					renderer.JPEGQuality = value;
				}
			}
		}

		[Localizable(false), Browsable(true), Description(""), Category("PDF417")]
		public bool FreezeEncode
		{
			get
			{
				return renderer.FreezeEncode;
			}
			set
			{
				if (renderer.FreezeEncode != value)
				{
					this.OnFreezeEncodeChanged();
					renderer.FreezeEncode = value;
					// Repaints only when value is false, that is, when encoding is unfrozen.
					// Freezing stores the flag and leaves the current picture until something else
					// invalidates the control.
					if (!value) Invalidate();
				}
			}
		}
		#endregion

		#endregion
		public ErrorCodes SaveToImageFile(double cx, double cy, string sFileName, int lRes, Dimensions dm)		
		{
			// Forwards all five arguments unchanged and returns the renderer's ErrorCodes instead
			// of throwing from the control. GetErrorMessage turns a returned code into text.
			return renderer.SaveToImageFile(cx, cy, sFileName, lRes, dm);
		}

		public ErrorCodes CopyToClipboard(int cx, int cy)
		{
			// Takes int sizes, unlike the double sizes of SaveToImageFile and DrawPDF417ToSize.
			return renderer.CopyToClipboard(cx, cy);
		}

		public ErrorCodes DrawPDF417ToSize(double x, double y, double cx, double cy, Dimensions dm, IntPtr hDC)
		{
			// Overload for a raw device-context handle. This method neither creates nor releases
			// hDC, so the caller owns it before and after the call.
			return renderer.DrawPDF417ToSize(x, y, cx, cy, dm, hDC);
		}
		public ErrorCodes DrawPDF417ToSize(double x, double y, double cx, double cy, Dimensions dm, Graphics gr)
		{
			// The same drawing entry point for a GDI+ Graphics. Neither overload calls Invalidate,
			// so the control's own display stays as it was.
			return renderer.DrawPDF417ToSize(x, y, cx, cy, dm, gr);
		}

		public ErrorCodes GetPDF417Size(double xDim, int xRes, int yRes, Dimensions dmIn, Dimensions dmOut, out double width, out double height)
		{
			// width and height come back through the renderer's out parameters. Check the returned
			// ErrorCodes before relying on them.
			return renderer.GetPDF417Size(xDim, xRes, yRes, dmIn, dmOut, out width, out height);
		}

		public string About()
		{
			// The only member here that does not go through the renderer; its text comes from
			// StringTable.
			return StringTable.ReadBody();
		}

		public string GetErrorMessage(ErrorCodes errCode)
		{
			// Uses the renderer's mapping from an ErrorCodes value to message text.
			return renderer.GetErrorMessage(errCode);
		}
	}
}
