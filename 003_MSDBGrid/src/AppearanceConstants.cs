/*
 * Maps two named constants to the integer values 0 and 1.
 */
namespace MSDBGrid
{
  public enum AppearanceConstants
  {
    dbgFlat = 0,
    dbg3D = 1,
  }
}
