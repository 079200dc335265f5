/*
 * Checks two of pac9093's text conversions: LibDate returns all of the driver's date buffer as one
 * string, and Arr2Str decodes UTF-16 bytes.
 */
using System.Text;
using pac_i9093Net;
using Xunit;

namespace Tests
{
    public class StringTests
    {
        [Fact]
        public void LibDateIsTheWholeTextOfTheDriversBuffer()
        {
            Assert.Equal("Dec 15 2026 09:30:00", pac9093.LibDate());
        }

        [Fact]
        public void Arr2StrDecodesUtf16()
        {
            Assert.Equal("編碼器 9093", pac9093.Arr2Str(Encoding.Unicode.GetBytes("編碼器 9093")));
        }
    }
}
