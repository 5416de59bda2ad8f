/*
 * Wraps a MatrixEncoder in a Windows Forms control so a Data Matrix symbol can be set up in the
 * designer and drawn on screen. Every property reads from and writes to the one encoder the
 * control owns. A setter that gets a new value raises its own change event, stores the value in
 * the encoder and requests a repaint. Setters whose value can change the chosen symbol size also
 * record MatrixFormat before the change and compare it afterwards, raising MatrixFormatChanged
 * when it differs. BeginInit and EndInit hold encoding off during designer initialization, and the
 * export and sizing methods hand their arguments straight to the encoder.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Microsoft.Win32;

using Barcodes.Internal;

namespace Barcodes.DataMatrix
{
    /// <summary>
    /// The toolbox icon is the embedded resource main.bmp, looked up relative to this type.
    /// </summary>
    [ToolboxBitmap(typeof(DataMatrixControl),"main.bmp")]
    public class DataMatrixControl : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize
    { 
        /// <summary>
        /// The encoder is created first because every accessor uses m_encoder without a null check.
        /// </summary>
        public DataMatrixControl()
        {
            m_encoder = new MatrixEncoder();
            
            // ResizeRedraw repaints the whole control on every resize, so the symbol is fitted to
            // the new client area. Opaque skips the background erase, which leaves all painting to
            // OnPaint.
            this.SetStyle(ControlStyles.ResizeRedraw | ControlStyles.Opaque, true);
        }

        /// <summary>
        /// Raised from the DataToEncode setter before the new text is stored, so a handler that
        /// reads DataToEncode still sees the old text.
        /// </summary>
        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler DataToEncodeChanged;

        /// <summary>
        /// Handlers run only when at least one is attached, because a null delegate means there are
        /// no subscribers. Each On...Changed method here follows this pattern and can be overridden
        /// to react without subscribing.
        /// </summary>
        protected virtual void OnDataToEncodeChanged()
        {
            if (DataToEncodeChanged != null) 
                DataToEncodeChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler PreferredFormatChanged;

        protected virtual void OnPreferredFormatChanged()
        {
            if (PreferredFormatChanged != null) 
                PreferredFormatChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler EncodingModeChanged;

        protected virtual void OnEncodingModeChanged()
        {
            if (EncodingModeChanged != null) 
                EncodingModeChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler OrientationChanged;

        protected virtual void OnOrientationChanged()
        {
            if (OrientationChanged != null) 
                OrientationChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler TransparentChanged;

        protected virtual void OnTransparentChanged()
        {
            if (TransparentChanged != null) 
                TransparentChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler QuietZoneChanged;

        protected virtual void OnQuietZoneChanged()
        {
            if (QuietZoneChanged != null) 
                QuietZoneChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler AlignHChanged;

        protected virtual void OnAlignHChanged()
        {
            if (AlignHChanged != null) 
                AlignHChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler AlignVChanged;

        protected virtual void OnAlignVChanged()
        {
            if (AlignVChanged != null) 
                AlignVChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler StructuredAppendChanged;

        protected virtual void OnStructuredAppendChanged()
        {
            if (StructuredAppendChanged != null) 
                StructuredAppendChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler StructuredAppendPosChanged;

        protected virtual void OnStructuredAppendPosChanged()
        {
            if (StructuredAppendPosChanged != null) 
                StructuredAppendPosChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler StructuredAppendTotalChanged;

        protected virtual void OnStructuredAppendTotalChanged()
        {
            if (StructuredAppendTotalChanged != null) 
                StructuredAppendTotalChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler StructuredAppendIDChanged;

        protected virtual void OnStructuredAppendIDChanged()
        {
            if (StructuredAppendIDChanged != null) 
                StructuredAppendIDChanged(this, EventArgs.Empty);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler QuietZoneSizeChanged;

        protected virtual void OnQuietZoneSizeChanged()
        {
            if (QuietZoneSizeChanged != null) 
                QuietZoneSizeChanged(this, EventArgs.Empty);
        }

        /// <summary>
        /// Unlike the other events, this one has no setter of its own. It fires after DataToEncode,
        /// PreferredFormat, EncodingMode, a structured append setting, FreezeEncode or EndInit has
        /// led the encoder to a different MatrixFormat, once the new value is in place.
        /// </summary>
        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler MatrixFormatChanged;

        protected virtual void OnMatrixFormatChanged()
        {
            if (MatrixFormatChanged != null) 
                MatrixFormatChanged(this, EventArgs.Empty);
        }

        /// <summary>
        /// Raised by the FreezeEncode setter only. BeginInit and EndInit change the freeze without
        /// raising it.
        /// </summary>
        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler FreezeEncodeChanged;

        protected virtual void OnFreezeEncodeChanged()
        {
            if (FreezeEncodeChanged != null) 
                FreezeEncodeChanged(this, EventArgs.Empty);
        }

        /// <summary>
        /// Raised before the new quality is stored, like the other setter events.
        /// </summary>
        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public event System.EventHandler JPEGQualityChanged;

        protected virtual void OnJPEGQualityChanged()
        {
            if (JPEGQualityChanged != null) 
                JPEGQualityChanged(this, EventArgs.Empty);
        }

        #region ISupportInitialize Members

        /// <summary>
        /// Freezes encoding so the property writes made during initialization are encoded once,
        /// when the freeze is lifted.
        /// </summary>
        public void BeginInit()
        {
           m_encoder.FreezeEncode = true;
        }

        /// <summary>
        /// EndInit requests no repaint itself and raises MatrixFormatChanged only when releasing
        /// the freeze produced a different size.
        /// </summary>
        public void EndInit()
        {
            // The snapshot must come before the freeze is lifted, because lifting it is what can
            // change the format.
            PreferredFormats f = m_encoder.MatrixFormat;
            m_encoder.FreezeEncode = false;
            if (f != m_encoder.MatrixFormat)
                OnMatrixFormatChanged();
        }

        #endregion

        protected override void OnPaint(PaintEventArgs pe)
        {
            // Draws the symbol into the whole client rectangle. The base call afterwards raises
            // the Paint event, so user handlers draw on top of the symbol.
            m_encoder.DrawMatrix(pe.Graphics, this.ClientRectangle, true);

            base.OnPaint (pe);
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public string DataToEncode
        {
            get
            {
                return m_encoder.DataToEncode;
            }

            set
            {
                // Assigning text equal to the current text does nothing: no event and no repaint.
                if (m_encoder.DataToEncode != value)
                {
                    // Records the current size, because storing new text re-encodes it and may
                    // move to a larger or smaller symbol.
                    PreferredFormats f = m_encoder.MatrixFormat;
                    
                    OnDataToEncodeChanged();
                    
                    m_encoder.DataToEncode = value;
                    
                    // Invalidate only queues a repaint; the drawing happens later in OnPaint.
                    this.Invalidate();

                    // The event fires only on a real size change. For example, if the text
                    // outgrows Size10x10, which holds 3 data codewords, and the encoder moves to
                    // Size12x12, which holds 5, MatrixFormatChanged is raised.
                    if (f != m_encoder.MatrixFormat)
                    {
                        OnMatrixFormatChanged();
                    }
                }
            }
        }


        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public PreferredFormats PreferredFormat
        {
            get
            {
                return m_encoder.PreferredFormat;
            }

            set
            {
                // The requested format and the format in use, reported by MatrixFormat, can
                // differ, so changing the request is checked against the used format.
                if (m_encoder.PreferredFormat != value)
                {
                    PreferredFormats f = m_encoder.MatrixFormat;

                    OnPreferredFormatChanged();
                    
                    m_encoder.PreferredFormat = value;
                    
                    this.Invalidate();

                    if (f != m_encoder.MatrixFormat)
                    {
                        OnMatrixFormatChanged();
                    }
                }
            }
        }


        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public EncodingModes EncodingMode
        {
            get
            {
                return m_encoder.EncodingMode;
            }

            set
            {
                // The mode changes how the text is turned into codewords, so the count, and with
                // it the chosen size, can change.
                if (m_encoder.EncodingMode != value)
                {
                    PreferredFormats f = m_encoder.MatrixFormat;
                    
                    OnEncodingModeChanged();

                    m_encoder.EncodingMode = value;
                    
                    this.Invalidate();

                    if (f != m_encoder.MatrixFormat)
                    {
                        OnMatrixFormatChanged();
                    }
                }
            }
        }


        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public Orientations Orientation
        {
            get
            {
                return m_encoder.Orientation;
            }

            set
            {
                // Orientation, Transparent, QuietZone, AlignH, AlignV and QuietZoneSize skip the
                // MatrixFormat check; their setters only raise their event, store the value and
                // request a repaint.
                if (m_encoder.Orientation != value)
                {
                    OnOrientationChanged();

                    m_encoder.Orientation = value;
                    
                    this.Invalidate();
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public bool Transparent
        {
            get
            {
                return m_encoder.Transparent;
            }

            set
            {
                if (m_encoder.Transparent != value)
                {
                    OnTransparentChanged();

                    m_encoder.Transparent = value;
                    
                    this.Invalidate();
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public bool QuietZone
        {
            get
            {
                return m_encoder.QuietZone;
            }

            set
            {
                if (m_encoder.QuietZone != value)
                {
                    OnQuietZoneChanged();

                    m_encoder.QuietZone = value;
                    
                    this.Invalidate();
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public HorizontalAlignment AlignH
        {
            get
            {
                return m_encoder.AlignH;
            }

            set
            {
                if (m_encoder.AlignH != value)
                {
                    OnAlignHChanged();

                    m_encoder.AlignH = value;
                    
                    this.Invalidate();
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public VerticalAlignment AlignV
        {
            get
            {
                return m_encoder.AlignV;
            }

            set
            {
                if (m_encoder.AlignV != value)
                {
                    OnAlignVChanged();

                    m_encoder.AlignV = value;
                    
                    this.Invalidate();
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public bool StructuredAppend
        {
            get
            {
                return m_encoder.StructuredAppend;
            }

            set
            {
                // Structured append settings are part of what gets encoded, so, as with
                // DataToEncode, MatrixFormat is compared before and after.
                if (m_encoder.StructuredAppend != value)
                {
                    PreferredFormats f = m_encoder.MatrixFormat;

                    OnStructuredAppendChanged();

                    m_encoder.StructuredAppend = value;
                    
                    this.Invalidate();

                    if (f != m_encoder.MatrixFormat)
                    {
                        OnMatrixFormatChanged();
                    }
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public int StructuredAppendPos
        {
            get
            {
                return m_encoder.StructuredAppendPos;
            }

            set
            {
                // Same snapshot-and-compare sequence as StructuredAppend, applied to the position
                // value.
                if (m_encoder.StructuredAppendPos != value)
                {
                    PreferredFormats f = m_encoder.MatrixFormat;

                    OnStructuredAppendPosChanged();

                    m_encoder.StructuredAppendPos = value;
                    
                    this.Invalidate();

                    if (f != m_encoder.MatrixFormat)
                    {
                        OnMatrixFormatChanged();
                    }
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public int StructuredAppendTotal
        {
            get
            {
                return m_encoder.StructuredAppendTotal;
            }

            set
            {
                // Same sequence as StructuredAppendPos, applied to the total count.
                if (m_encoder.StructuredAppendTotal != value)
                {
                    PreferredFormats f = m_encoder.MatrixFormat;
                    
                    OnStructuredAppendTotalChanged();

                    m_encoder.StructuredAppendTotal = value;
                    
                    this.Invalidate();

                    if (f != m_encoder.MatrixFormat)
                    {
                        OnMatrixFormatChanged();
                    }
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public int StructuredAppendID
        {
            get
            {
                return m_encoder.StructuredAppendID;
            }

            set
            {
                // Same sequence as the other structured append setters, applied to the ID.
                if (m_encoder.StructuredAppendID != value)
                {
                    PreferredFormats f = m_encoder.MatrixFormat;
                    
                    OnStructuredAppendIDChanged();

                    m_encoder.StructuredAppendID = value;
                    
                    this.Invalidate();

                    if (f != m_encoder.MatrixFormat)
                    {
                        OnMatrixFormatChanged();
                    }
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public int QuietZoneSize
        {
            get
            {
                return m_encoder.QuietZoneSize;
            }

            set
            {
                if (m_encoder.QuietZoneSize != value)
                {
                    OnQuietZoneSizeChanged();

                    m_encoder.QuietZoneSize = value;
                    
                    this.Invalidate();
                }
            }
        }

        /// <summary>
        /// Read-only status from the encoder. With no setter, it has no change event and never
        /// triggers a repaint.
        /// </summary>
        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public bool IsDataToEncodeOk
        {
            get
            {
                return m_encoder.IsDataToEncodeOk;
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public bool IsMatrixSizeOk
        {
            get
            {
                return m_encoder.IsMatrixSizeOk;
            }
        }

        /// <summary>
        /// The format actually in use, which can differ from PreferredFormat. The setters compare
        /// this value before and after a change to decide whether to raise MatrixFormatChanged.
        /// </summary>
        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public PreferredFormats MatrixFormat
        {
            get
            {
                return m_encoder.MatrixFormat;
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public override Color BackColor
        {
            get
            {
                // The getter returns the encoder's color, which is the one used for drawing.
                return (m_encoder.BackColor);
            }

            set
            {
                // The comparison is against the encoder's value because that is what the getter
                // returns.
                if (m_encoder.BackColor != value)
                {
                    m_encoder.BackColor = value;
                    // The base property is also set, so the Control's own BackColor stays equal to
                    // the encoder's.
                    base.BackColor  = value;
                    
                    this.Invalidate();
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public override Color ForeColor
        {
            get
            {
                return (m_encoder.ForeColor);
            }

            set
            {
                if (m_encoder.ForeColor != value)
                {
                    m_encoder.ForeColor = value;
                    // As with BackColor, the base value follows the encoder's value.
                    base.ForeColor  = value;
                    
                    this.Invalidate();
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public bool FreezeEncode
        {
            get
            {
                return m_encoder.FreezeEncode;

            }
            set
            {
                if (m_encoder.FreezeEncode != value)
                {
                    PreferredFormats f = m_encoder.MatrixFormat;

                    OnFreezeEncodeChanged();
                    
                    m_encoder.FreezeEncode = value;

                    // A repaint is requested only when unfreezing, which is when the settings
                    // stored meanwhile are encoded.
                    if (!value)
                    {
                        this.Invalidate();
                    }

                    // Lifting the freeze encodes what was set meanwhile, which can change the size.
                    if (f != m_encoder.MatrixFormat)
                    {
                        OnMatrixFormatChanged();
                    }
                }
            }
        }

        [Description(""), Category("DataMatrix"), Browsable(true), Localizable(false)]
        public int JPEGQuality
        {
            get
            {
                return m_encoder.JPEGQuality;

            }
            set
            {
                // Only the encoder's value changes here: there is no repaint and no MatrixFormat
                // check.
                if (m_encoder.JPEGQuality != value)
                {
                    OnJPEGQualityChanged();
                    
                    m_encoder.JPEGQuality = value;
                }
            }
        }


        public ErrorCodes SaveToImageFile(double cx, double cy, string sFileName, int lRes, Dimensions dm)
        {
            // The encoder's ErrorCodes result is returned unchanged; this layer adds no checks of
            // its own.
            return (m_encoder.SaveToImageFile(cx, cy, sFileName, lRes, dm));
        }

        public ErrorCodes CopyToClipboard(int cx, int cy)
        {
            // The width and height pass straight to the encoder, which produces the clipboard
            // copy.
            return (m_encoder.CopyToClipboard(cx, cy));
        }

        /// <summary>
        /// One overload takes a raw device context handle and the other a Graphics object. Both
        /// pass position, size and Dimensions unchanged to the encoder.
        /// </summary>
        public ErrorCodes DrawMatrixToSize(double x, double y, double cx, double cy, Dimensions dm, System.IntPtr hDC)
        {
            return (m_encoder.DrawMatrixToSize(x, y, cx, cy, dm, hDC));
        }

        public ErrorCodes DrawMatrixToSize(double x, double y, double cx, double cy, Dimensions dm, System.Drawing.Graphics gr)
        {
            return (m_encoder.DrawMatrixToSize(x, y, cx, cy, dm, gr));
        }

        
        /// <summary>
        /// The encoder fills width and height through the out parameters, and its status code is
        /// returned alongside them.
        /// </summary>
        public ErrorCodes GetMatrixSize(double lModule, int xRes, int yRes, Dimensions dmIn, Dimensions dmOut, out double width, out double height)
        {
            return (m_encoder.GetMatrixSize(lModule, xRes, yRes, dmIn, dmOut, out width, out height));
        }
        
        /// <summary>
        /// The only encoder this control uses. Within this class it is assigned only in the
        /// constructor.
        /// </summary>
        private MatrixEncoder m_encoder;


		public string About()
		{
			// Returns text read from ResourceStrings.
			return ResourceStrings.ReadStringAt108Len336();
		}
        }
}
