/*
 * Three horizontal placement choices, left, center or right, ordinals 0 to 2.
 */
namespace Barcodes.PDF417
{
  public enum HorizontalAlignment
  {
    hLeft,
    hCenter,
    hRight
  }
}
