using Xunit;

namespace jaldebex.Tests
{
    public class modMD5Tests
    {
        // The digests below were worked out with Python's hashlib, outside the code under test.

        [Fact]
        public void Hash_gives_Base64_of_the_MD5_of_the_UTF16_text()
        {
            string text = "abc";
            Assert.Equal("zhRzz4DGs/2o49/ABq3DFQ==", modMD5.Hash(ref text));
        }

        [Fact]
        public void ComputeHash_gives_lower_case_hex_of_the_MD5_of_the_UTF7_text()
        {
            string text = "abc";
            Assert.Equal("900150983cd24fb0d6963f7d28e17f72", modMD5.ComputeHash(ref text));
        }
    }
}
