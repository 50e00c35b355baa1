// Part of the replacement for the DecView4Support library: see DBFTableClass.cs.
using System;
using System.Collections.Generic;
using System.IO;

namespace DecView4Support
{
	/// <summary>A polyline shapefile read as a network of links between nodes.</summary>
	public class VectorSourceClass
	{
		/// <summary>Opens the network and writes its link and node counts.</summary>
		public void OpenShapefileNetwork(string shapefile)
		{
			ReadNetwork(shapefile);
		}

		/// <summary>
		/// Opens the network, then writes a line a link: its name, from node, to node, length,
		/// allow 1-2, allow 2-1, travel time 1-2 and 2-1, each from the chosen field of the table
		/// beside the shapefile, whose record i belongs to shape i.
		/// </summary>
		public void ImportShapefileNetwork(string shapefile, string nameField, string allow12Field, string allow21Field, string travel12Field, string travel21Field, string lengthField)
		{
			List<int[]> links = ReadNetwork(shapefile);
			DBFTableClass table = new DBFTableClass();
			table.openDBF(Path.ChangeExtension(shapefile, "dbf"));
			int[] fields = { table.FieldIndex(nameField), table.FieldIndex(lengthField), table.FieldIndex(allow12Field),
				table.FieldIndex(allow21Field), table.FieldIndex(travel12Field), table.FieldIndex(travel21Field) };
			foreach (int[] link in links)
			{
				int record = link[0];
				Console.WriteLine(string.Join("\t", table.Value(record, fields[0]), link[1], link[2], table.Value(record, fields[1]),
					table.Value(record, fields[2]), table.Value(record, fields[3]), table.Value(record, fields[4]), table.Value(record, fields[5])));
			}
		}

		/// <summary>
		/// Reads the links of a polyline shapefile (shape type 3), each as its record index, from node
		/// and to node: from the first point of its first part to the last point of its last part.
		/// Ends at the same coordinates are one node, numbered from 1 in order of first use.
		/// </summary>
		private static List<int[]> ReadNetwork(string shapefile)
		{
			byte[] data = File.ReadAllBytes(shapefile);
			if (BitConverter.ToInt32(data, 32) != 3)
				throw new InvalidDataException(shapefile + " holds no lines");
			List<int[]> links = new List<int[]>();
			Dictionary<Tuple<double, double>, int> nodes = new Dictionary<Tuple<double, double>, int>();
			int record = 0;
			for (int at = 100; at < data.Length; record++)
			{
				// Record header: number and content length in 16-bit words, both big-endian.
				int contentLength = 2 * ((data[at + 4] << 24) | (data[at + 5] << 16) | (data[at + 6] << 8) | data[at + 7]);
				int content = at + 8;
				at = content + contentLength;
				if (BitConverter.ToInt32(data, content) == 0)
					continue; // a null shape
				int points = content + 44 + 4 * BitConverter.ToInt32(data, content + 36);
				int last = points + 16 * (BitConverter.ToInt32(data, content + 40) - 1);
				links.Add(new int[] { record, Node(nodes, data, points), Node(nodes, data, last) });
			}
			Console.WriteLine("{0}: {1} links, {2} nodes", shapefile, links.Count, nodes.Count);
			return links;
		}

		private static int Node(Dictionary<Tuple<double, double>, int> nodes, byte[] data, int at)
		{
			Tuple<double, double> key = Tuple.Create(BitConverter.ToDouble(data, at), BitConverter.ToDouble(data, at + 8));
			int node;
			if (!nodes.TryGetValue(key, out node))
				nodes.Add(key, node = nodes.Count + 1);
			return node;
		}
	}
}
