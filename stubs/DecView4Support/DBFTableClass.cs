// Replacement for the DecView4Support library, which can't be had here: only the members the
// program calls, reading real dBASE tables and polyline shapefiles.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace DecView4Support
{
	/// <summary>A dBASE (.dbf) table: its field names from the header, its records as stored.</summary>
	public class DBFTableClass
	{
		private static readonly Encoding Text = Encoding.GetEncoding("iso-8859-1");
		private readonly List<string> names = new List<string>();
		private readonly List<int> lengths = new List<int>();
		private byte[] data;
		private int headerLength, recordLength;

		/// <summary>Reads the table's header: the record layout, then one 32-byte descriptor a field up to the 0x0D terminator.</summary>
		public void openDBF(string path)
		{
			data = File.ReadAllBytes(path);
			headerLength = BitConverter.ToUInt16(data, 8);
			recordLength = BitConverter.ToUInt16(data, 10);
			names.Clear();
			lengths.Clear();
			for (int at = 32; data[at] != 0x0D; at += 32)
			{
				names.Add(Text.GetString(data, at, 11).TrimEnd('\0', ' '));
				lengths.Add(data[at + 16]);
			}
		}

		public int fieldCount
		{
			get { return names.Count; }
		}

		public string FieldNames(int index)
		{
			return names[index];
		}

		/// <summary>The index of a field, which must be in the table.</summary>
		internal int FieldIndex(string field)
		{
			int index = names.IndexOf(field);
			if (index < 0)
				throw new ArgumentException("The table has no field " + field, "field");
			return index;
		}

		/// <summary>The value of field number index in a record, as stored and trimmed.</summary>
		internal string Value(int record, int index)
		{
			int at = headerLength + record * recordLength + 1;
			for (int i = 0; i < index; i++)
				at += lengths[i];
			return Text.GetString(data, at, lengths[index]).Trim();
		}
	}
}
