//------------------------------------------------------------------------------
// Resources of RegistrationCommn. The popup's background art is not in the repository:
// RemainingHours is a placeholder drawn in code at the popup's size (402 x 278), plain with a
// frame and the "OK" box under the transparent lnkOk link.
//------------------------------------------------------------------------------

namespace RegistrationCommn.Properties {
    using System.Drawing;
    
    
    internal class Resources {
        
        internal static Bitmap RemainingHours {
            get {
                Bitmap image = new Bitmap(402, 278);
                using (Graphics g = Graphics.FromImage(image)) {
                    g.Clear(SystemColors.Info);
                    g.DrawRectangle(SystemPens.WindowFrame, 0, 0, 401, 277);
                    g.DrawRectangle(SystemPens.WindowFrame, 163, 160, 75, 42);
                    using (Font font = new Font(FontFamily.GenericSansSerif, 12F, FontStyle.Bold))
                    using (StringFormat format = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                        g.DrawString("OK", font, SystemBrushes.InfoText, new RectangleF(163, 160, 76, 43), format);
                }
                return image;
            }
        }
    }
}
