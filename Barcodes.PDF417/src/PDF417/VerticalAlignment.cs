/*
 * Three vertical placement choices, top, center or bottom, ordinals 0 to 2.
 */
namespace Barcodes.PDF417
{
  public enum VerticalAlignment
  {
    vTop,
    vCenter,
    vBottom
  }
}
