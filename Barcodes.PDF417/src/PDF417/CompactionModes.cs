/*
 * Selects how data is compacted: automatically, or forced text, numeric or byte.
 */
namespace Barcodes.PDF417
{
  public enum CompactionModes
  {
    cmAuto = 0,
    cmText = 1,
    cmNumeric = 2,
    cmByte = 3
  }
}
