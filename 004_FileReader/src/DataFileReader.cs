using System;
using System.Globalization;
using System.IO;

namespace FileReader
{
    /// <summary>
    /// Reads the specially formed data file that a writer program goes on appending to. Its first
    /// line is a header of two whole numbers: the number of fields in each row and the number of
    /// rows to read at a time. Each further line is one row, its fields separated by tabs.
    /// </summary>
    public class DataFileReader
    {
        private StreamReader m_reader;      // null when the file is not open
        private int m_nCols;                // fields in each row
        private int m_nRows;                // rows read at a time
        private string m_strPending = "";   // text read but not yet handed out as rows

        /// <summary>
        /// Opens the file for reading while the writer may go on writing it. Where the file is
        /// missing or its header is not two such numbers, the reader is not open.
        /// </summary>
        public DataFileReader(string strPath)
        {
            try
            {
                m_reader = new StreamReader(new FileStream(strPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite | FileShare.Delete));
            }
            catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException || ex is ArgumentException || ex is NotSupportedException)
            {
                return;
            }
            string[] header = (m_reader.ReadLine() ?? "").Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
            if (header.Length != 2 || !int.TryParse(header[0], out m_nCols) || !int.TryParse(header[1], out m_nRows) || m_nCols < 1 || m_nRows < 1)
            {
                Close();
            }
        }

        public bool IsOpen()
        {
            return null != m_reader;
        }

        public int GetReadNumCols()
        {
            return m_nCols;
        }

        public int GetReadNumRows()
        {
            return m_nRows;
        }

        /// <summary>
        /// Reads the next whole rows, up to GetReadNumRows() of them, from where the last call
        /// stopped: the first field into x[r, 0] as text, the others as numbers into y[r, 0..].
        /// Gives the number of rows read, 0 where no whole row is there yet, and that number
        /// negated where a row had another number of fields than the header says (what fits is
        /// still filled).
        /// </summary>
        public int ReadData(ref string[,] x, ref double[,] y)
        {
            m_strPending += m_reader.ReadToEnd();
            int nRead = 0, nStart = 0, nEnd;
            bool bWidthOk = true;
            while (nRead < m_nRows && (nEnd = m_strPending.IndexOf('\n', nStart)) >= 0)
            {
                string[] fields = m_strPending.Substring(nStart, nEnd - nStart).TrimEnd('\r').Split('\t');
                nStart = nEnd + 1;
                bWidthOk &= fields.Length == m_nCols;
                x[nRead, 0] = fields[0];
                for (int c = 1; c < Math.Min(fields.Length, m_nCols); c++)
                {
                    y[nRead, c - 1] = double.Parse(fields[c], CultureInfo.InvariantCulture);
                }
                nRead++;
            }
            m_strPending = m_strPending.Substring(nStart);
            return bWidthOk ? nRead : -nRead;
        }

        /// <summary>
        /// Closes the file; a second call does nothing.
        /// </summary>
        public void Close()
        {
            if (null != m_reader)
            {
                m_reader.Dispose();
                m_reader = null;
            }
        }
    }
}
