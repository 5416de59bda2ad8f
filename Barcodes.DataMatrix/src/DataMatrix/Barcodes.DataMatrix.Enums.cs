namespace Barcodes.DataMatrix
{
    /// <summary>
    /// Physical unit in which the symbol size is given or reported. Member names are used as they
    /// stand, and only Millimeters has no prefix.
    /// </summary>
    public enum Dimensions
    {
        dmMils,
        dmInches,
        Millimeters,
        dmPixels
    }
    /// <summary>
    /// Encoding modes for Data Matrix symbology as defined in the specification.
    /// </summary>
    public enum EncodingModes
    {
        /// <summary>
        /// Automatic mode
        /// </summary>
        eAuto,
        /// <summary>
        /// ASCII mode
        /// </summary>
        Ascii,
        /// <summary>
        /// C40 mode
        /// </summary>
        C40,
        /// <summary>
        /// TEXT mode
        /// </summary>
        eTEXT,
        /// <summary>
        /// BASE256 mode - any byte (0-255)
        /// </summary>
        eBASE256,
        /// <summary>
        /// These two modes have no summaries. Like the modes above, they are chosen by their enum
        /// value.
        /// </summary>
        eEDIFACT,
        eANSIX12
    }
    /// <summary>
    /// Error codes returned from DM encode method.
    /// </summary>
    public enum ErrorCodes
    {
        /// <summary>
        /// EC_OK is zero, so a default-initialised ErrorCodes value reads as success, not failure.
        /// </summary>
        EC_OK,                      // everything is OK
        /// <summary>
        /// Generic failure for cases that none of the more specific codes below cover.
        /// </summary>
        EC_FAIL,
        EC_INVALIDARG,              // at least one invalid parameter was passed
        EC_INVALIDDATATOENCODE,     // data feed to encoding process is invalid
        EC_CANTFINDAUTOMATRIX,      // Auto matrix size is not found during the encoding process
        EC_INVALIDPREFFORMAT,       // preferred format is not found
        EC_DATACANTBEPLACED,        // data cannot be placed on preferred format
        EC_CANTAPPENDREEDSOLOMON,   // Cannot append RS errors
        EC_INVALIDENCODINGMODE,     // Invalid encoding mode
        EC_INVALIDSIZE              // Bad size or size of the barcode (small font etc.)
    }
    /// <summary>
    /// Horizontal align options.
    /// </summary>
    public enum HorizontalAlignment
    {
        /// <summary>
        /// Left
        /// </summary>
        hLeft,
        /// <summary>
        /// Center or middle
        /// </summary>
        hCenter,
        /// <summary>
        /// Right
        /// </summary>
        hRight
    }
    /// <summary>
    /// Barcode orientation
    /// </summary>
    public enum Orientations
    {
        /// <summary>
        /// No rotation
        /// </summary>
        Degrees0 = 0,
        /// <summary>
        /// Rotated for 90 degrees
        /// </summary>
        Degrees90 = 90,
        /// <summary>
        /// Rotated for 180 degrees.
        /// </summary>
        Degrees180 = 180,
        /// <summary>
        /// Rotated for 270 degrees.
        /// </summary>
        Degrees270 = 270,
    }
    /// <summary>
    /// fAuto is zero, so a default-initialised value requests automatic size selection. Square
    /// sizes come first in ascending order, then the rectangular sizes. Code that relies on ordinal
    /// position must keep this order.
    /// </summary>
    public enum PreferredFormats
    {
        fAuto,
        Size10x10,
        Size12x12, 
        Size14x14,
        Size16x16,
        Size18x18,
        Size20x20,
        Size22x22,
        Size24x24,
        Size26x26,
        Size32x32,
        Size36x36,
        Size40x40,
        Size44x44,
        Size48x48,
        Size52x52,
        Size64x64,
        Size72x72,
        Size80x80,
        Size88x88,
        Size96x96,
        Size104x104,
        Size120x120,
        Size132x132,
        Size144x144,
        /// <summary>
        /// Rectangular sizes start here. Unlike the square ones, their row and column counts
        /// differ.
        /// </summary>
        Size8x18,
        Size8x32,
        Size12x26,
        Size12x36,
        Size16x36,
        Size16x48 
    }
    /// <summary>
    /// Vertical align options.
    /// </summary>
    public enum VerticalAlignment
    {
        /// <summary>
        /// Top
        /// </summary>
        vTop,
        /// <summary>
        /// Center or middle.
        /// </summary>
        vCenter,
        /// <summary>
        /// Bottom
        /// </summary>
        vBottom
    }
}
