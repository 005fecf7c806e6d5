/*
 * Maps a mouse position on a control that stretches an image to the matching pixel in the image,
 * scaling each axis by image size over control size.
 */
namespace Res
{
    using System.Drawing;

    public class ImageCoordinateMapper
    {
        public Point TranslateStretchImageMousePosition(Point coordinates, Image img, Size siz)
        {
            if (img == null)
            {
                return coordinates;
            }

            // A zero-sized control returns the point unchanged rather than dividing by zero.
            if (siz.Width == 0 || siz.Height == 0)
            {
                return coordinates;
            }

            float ratioX = (float)img.Width / siz.Width;
            float ratioY = (float)img.Height / siz.Height;

            float pointX = coordinates.X;
            float pointY = coordinates.Y;

            pointX *= ratioX;
            pointY *= ratioY;

            // The cast truncates, so with a 100x50 image in a 200x100 control, (51, 21) maps to
            // (25, 10).
            return new Point((int)pointX, (int)pointY);
        } 
    }
}
