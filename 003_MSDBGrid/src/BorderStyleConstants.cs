/*
 * Defines two int-backed named codes, 0 and 1, as an enumeration.
 */
namespace MSDBGrid
{
  public enum BorderStyleConstants
  {
    dbgNoBorder = 0,
    dbgFixedSingle = 1,
  }
}
