/*
 * Tests DataFileReader against a temporary file that each test writes before opening the reader.
 * One test appends to that same file, acting as the writer while the reader stays open, to show
 * that reading goes on after the end of the file.
 */
using System.IO;
using Xunit;

namespace FileReader.Tests
{
    public class DataFileReaderTests
    {
        private readonly string path = Path.GetTempFileName();

        private DataFileReader Reader(string text)
        {
            File.WriteAllText(path, text);
            return new DataFileReader(path);
        }

        /// <summary>
        /// Each case breaks the header rule: no line at all, one number, a non-number, three
        /// numbers, or a field count of zero.
        /// </summary>
        [Theory]
        [InlineData("")]
        [InlineData("3\n")]
        [InlineData("3\tx\n")]
        [InlineData("3\t2\t1\n")]
        [InlineData("0\t2\n")]
        public void AHeaderOtherThanTwoWholeNumbersLeavesItClosed(string text)
        {
            Assert.False(Reader(text).IsOpen());
        }

        [Fact]
        public void AMissingFileLeavesItClosed()
        {
            // No test creates this path, so opening fails and the reader stays closed.
            Assert.False(new DataFileReader(path + ".missing").IsOpen());
        }

        [Fact]
        public void ReadsChunksOfRowsUntilTheEndThenGoesOnAfterTheWriterAppends()
        {
            // The header is split on any whitespace, so "3 2" with a space works: three fields a
            // row, two rows at a time.
            DataFileReader reader = Reader("3 2\na\t1\t2\nb\t3\t4.5\nc\t5\t6\n");
            Assert.True(reader.IsOpen());
            Assert.Equal(3, reader.GetReadNumCols());
            Assert.Equal(2, reader.GetReadNumRows());
            string[,] x = new string[2, 1];
            double[,] y = new double[2, 2];

            // Three rows read in chunks of two give 2, then 1, then 0 at the end of the file.
            Assert.Equal(2, reader.ReadData(ref x, ref y));
            Assert.Equal(new[,] { { "a" }, { "b" } }, x);
            Assert.Equal(new[,] { { 1.0, 2 }, { 3, 4.5 } }, y);
            Assert.Equal(1, reader.ReadData(ref x, ref y));
            Assert.Equal("c", x[0, 0]);
            Assert.Equal(0, reader.ReadData(ref x, ref y));

            // The writer appends a row, then half of the next: only the whole row is read.
            using (StreamWriter writer = new StreamWriter(new FileStream(path, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)))
            {
                // "e\t9" has no newline yet, so it is held back and the next read gives 0.
                writer.Write("d\t7\t8\ne\t9");
                writer.Flush();
                Assert.Equal(1, reader.ReadData(ref x, ref y));
                Assert.Equal("d", x[0, 0]);
                Assert.Equal(0, reader.ReadData(ref x, ref y));
                writer.Write("\t10\n");
                writer.Flush();
                // Once "\t10\n" completes the row, e is read whole, with 9 and 10.
                Assert.Equal(1, reader.ReadData(ref x, ref y));
                Assert.Equal("e", x[0, 0]);
                Assert.Equal(new[] { 9.0, 10 }, new[] { y[0, 0], y[0, 1] });
            }
            reader.Close();
        }

        [Fact]
        public void ARowOfAnotherWidthGivesTheCountNegatedWithWhatFitsFilled()
        {
            DataFileReader reader = Reader("3\t3\na\t1\t2\nb\t3\t4\t5\nc\t6\n");
            string[,] x = new string[3, 1];
            double[,] y = new double[3, 2];
            // Rows of 3, 4 and 2 fields against a header of 3 give -3. The extra 5 in row b is
            // dropped, and the second number missing from row c leaves the array's default 0.
            Assert.Equal(-3, reader.ReadData(ref x, ref y));
            Assert.Equal(new[,] { { "a" }, { "b" }, { "c" } }, x);
            Assert.Equal(new[,] { { 1.0, 2 }, { 3, 4 }, { 6, 0 } }, y);
        }

        [Fact]
        public void ASecondCloseDoesNothing()
        {
            DataFileReader reader = Reader("2\t1\n");
            reader.Close();
            reader.Close();
            Assert.False(reader.IsOpen());
        }
    }
}
