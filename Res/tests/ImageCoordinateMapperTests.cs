/*
 * Tests that the mapper scales points from a stretched display area into image pixels, or leaves
 * them unchanged.
 */
namespace Res.Tests
{
    using System.Drawing;
    using Xunit;

    public class ImageCoordinateMapperTests
    {
        [Fact]
        public void MapsAPointOnTheStretchedAreaToTheImage()
        {
            var mapped = new ImageCoordinateMapper().TranslateStretchImageMousePosition(new Point(30, 11), new Bitmap(200, 50), new Size(100, 100));
            // Scale is image size over area size on each axis: 30×200/100 gives 60, and 11×50/100
            // gives 5.5, which the test expects as 5.
            Assert.Equal(new Point(60, 5), mapped);
        }

        [Fact]
        public void NoImageOrAnEmptyAreaKeepsThePoint()
        {
            var mapper = new ImageCoordinateMapper();
            Assert.Equal(new Point(30, 10), mapper.TranslateStretchImageMousePosition(new Point(30, 10), null, new Size(100, 100)));
            Assert.Equal(new Point(30, 10), mapper.TranslateStretchImageMousePosition(new Point(30, 10), new Bitmap(200, 50), new Size(0, 100)));
        }
    }
}
