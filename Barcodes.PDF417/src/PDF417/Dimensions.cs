/*
 * Units a size can be given in: mils, inches, MM or pixels.
 */
namespace Barcodes.PDF417
{
  public enum Dimensions
  {
    dmMils,
    dmInches,
    dmMM,
    dmPixels
  }
}
