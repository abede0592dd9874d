/*
 * Turns a palette choice into the UTF-8 bytes of a theme palette text kept in the project's string
 * resources. A caller passes a member of the ThemePalettes enum to GetThemePalette, which picks
 * the matching resource string and encodes it. The class keeps no state, so calls may happen in
 * any order.
 */
using System.Text;

namespace Telvanor.ThemePalettes
{
    /// <summary>
    /// Holds only the static lookup, so callers never need an instance.
    /// </summary>
    public class ThemePalettesLibrary
    {
        /// <summary>
        /// Returns a newly encoded byte array on each call, so a caller may change it without
        /// touching the resource text or other callers' copies.
        /// </summary>
        public static byte[] GetThemePalette(ThemePalettes toThemePalette)
        {
            // Each of the 24 named enum members has a case here, listed in a different order from
            // the enum. When adding a palette, add both an enum member and a case, or the new
            // member falls through to the null return.
            switch (toThemePalette)
            {
                // Resource property names do not always match the enum spelling (Ax reads ax,
                // LightGray reads lightGray), so each case names its resource by hand.
                case ThemePalettes.Visual_Studio_2019_Dark_Purple_StatusStrip:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Visual_Studio_2019_Dark___Purple_StatusStrip);
                case ThemePalettes.Visual_Studio_2019_Dark:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Visual_Studio_2019_Dark);
                case ThemePalettes.Asphalt:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Asphalt);
                case ThemePalettes.Ax:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.ax);
                case ThemePalettes.Cerulean_System:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Cerulean_System);
                case ThemePalettes.Chrome:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Chrome);
                case ThemePalettes.Green_Palette:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Green_Palette);
                case ThemePalettes.Haystack_2007:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Haystack_2007);
                case ThemePalettes.Hazel:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Hazel);
                case ThemePalettes.LightGray:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.lightGray);
                case ThemePalettes.Lime_2010:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Lime_2010);
                case ThemePalettes.McLane:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.McLane);
                case ThemePalettes.Mint_Green_2007:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Mint_Green_2007);
                case ThemePalettes.Plastic:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Plastic);
                case ThemePalettes.Purple:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Purple);
                case ThemePalettes.Seven:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Seven);
                case ThemePalettes.Win7:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.win7);
                case ThemePalettes.Access_2007_Alt:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Access_2007_Alt);
                case ThemePalettes.Office_2010_Green:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Office_2010_Green);
                case ThemePalettes.Adobe_CC_Dark:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Adobe_CC_Dark_by_Valrerel);
                case ThemePalettes.Adobe_CC_Dark_with_Orange_And_Purple_V1_Status_Strip:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Adobe_CC_Dark_with_Orange___Purple_V1_Status_Strip_by_Valrerel);
                case ThemePalettes.Adobe_CC_Dark_with_Orange_And_Purple_V2_Status_Strip:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Adobe_CC_Dark_with_Orange___Purple_V2_Status_Strip_by_Valrerel);
                case ThemePalettes.Adobe_CC_Dark_with_Orange_Status_Strip:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Adobe_CC_Dark_with_Orange_Status_Strip_by_Valrerel);
                case ThemePalettes.Adobe_CC_Dark_with_Purple_Status_Strip:
                    return Encoding.UTF8.GetBytes(My.Resources.Resources.Adobe_CC_Dark_with_Purple_Status_Strip_by_Valrerel);
            }
            // Reached only for a value with no named member, such as (ThemePalettes)99, so callers
            // must handle null.
            return null;
        }
    }

    #region Enum

    /// <summary>
    /// Members take implicit values from their position, starting with Access_2007_Alt = 0 and
    /// Asphalt = 1. Inserting a member before others renumbers the ones after it.
    /// </summary>
    public enum ThemePalettes
    {
        Access_2007_Alt,
        Asphalt,
        Ax,
        Cerulean_System,
        Chrome,
        Green_Palette,
        Haystack_2007,
        Hazel,
        LightGray,
        Lime_2010,
        McLane,
        Mint_Green_2007,
        Office_2010_Green,
        Plastic,
        Purple,
        Seven,
        Visual_Studio_2019_Dark_Purple_StatusStrip,
        Visual_Studio_2019_Dark,
        Win7,
        /// <summary>
        /// The Adobe_CC entries come after Win7 instead of in alphabetical order, so appending here
        /// kept the earlier numeric values unchanged.
        /// </summary>
        Adobe_CC_Dark,
        Adobe_CC_Dark_with_Orange_And_Purple_V1_Status_Strip,
        Adobe_CC_Dark_with_Orange_And_Purple_V2_Status_Strip,
        Adobe_CC_Dark_with_Orange_Status_Strip,
        Adobe_CC_Dark_with_Purple_Status_Strip
    }

    #endregion
}
