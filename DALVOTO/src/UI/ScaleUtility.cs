/*
 * Converts button widths between stored and screen units by dividing or multiplying by 20.
 */
namespace DALVOTO.UI
{
    class ScaleUtility
    {
        internal static int ScaleButtonWidthToScreen(int p)
        {
            return p / 20;
        }

        internal static int ScaleButtonWidthFromScreen(int p)
        {
            return p * 20;
        }
    }
}
