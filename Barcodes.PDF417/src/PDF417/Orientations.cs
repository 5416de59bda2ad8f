/*
 * Rotation choices whose values equal their angle in degrees: 0, 90, 180, 270.
 */
namespace Barcodes.PDF417
{
  public enum Orientations
  {
    g0 = 0,
    g90 = 90,
    g180 = 180,
    g270 = 270
  }
}
