// Stand-in for the native DecView4 ActiveX map control, which can't be had here: there is no COM,
// and Mono's AxHost makes no window. It is no renderer. It keeps the layers and a view over their
// extents (read from each shapefile's header), draws each layer as a labelled rectangle, and raises
// the control's events to the sinks advised on its IDecView4Events connection point.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using RenvoTia;

namespace DecView4
{
	public class DecView4Control : Control, IDecView4, LayerCollection, DrawingObject, UCOMIConnectionPointContainer, UCOMIConnectionPoint
	{
		public readonly List<LayerObject> LayerItems = new List<LayerObject>();
		/// <summary>The last picture Redraw rendered; the window shows it.</summary>
		public Bitmap Picture;
		private Size pictureSize;
		/// <summary>Null while the view is the full extent.</summary>
		private DVRectangle? view;
		private bool panMode;
		private Point? dragStart;
		private readonly Dictionary<int, IDecView4Events> sinks = new Dictionary<int, IDecView4Events>();
		private int lastCookie;

		public LayerCollection Layers { get { return this; } }
		public DrawingObject Drawing { get { return this; } }

		public void ResizeOCX()
		{
			pictureSize = ClientSize;
		}

		public LayerObject AddLayer()
		{
			LayerObject layer = new DecView4Layer();
			LayerItems.Add(layer);
			return layer;
		}

		public void UpdateLayer(int index, LayerObject layer)
		{
			LayerItems[index] = layer;
		}

		/// <summary>The view in map units: x1, y1 the lower left corner, x2, y2 the upper right.</summary>
		public DVRectangle View
		{
			get { return view ?? FullExtent(); }
		}

		/// <summary>
		/// The union of the layers' extents; with none readable, the control's own pixel rectangle.
		/// </summary>
		public DVRectangle FullExtent()
		{
			return Union(LayerItems.ConvertAll(layer => ReadExtent(layer.Shapefile)));
		}

		private DVRectangle Union(List<DVRectangle?> extents)
		{
			DVRectangle? full = null;
			foreach (DVRectangle? extent in extents)
			{
				if (extent == null)
					continue;
				DVRectangle e = extent.Value;
				if (full != null)
				{
					DVRectangle f = full.Value;
					e = Rect(Math.Min(e.x1, f.x1), Math.Min(e.y1, f.y1), Math.Max(e.x2, f.x2), Math.Max(e.y2, f.y2));
				}
				full = e;
			}
			return full ?? Rect(0, 0, ClientSize.Width, ClientSize.Height);
		}

		/// <summary>The bounding box in a shapefile's header, bytes 36 to 67; null if it can't be read.</summary>
		private static DVRectangle? ReadExtent(string shapefile)
		{
			byte[] header = new byte[68];
			try
			{
				using (FileStream stream = File.OpenRead(shapefile))
					if (stream.Read(header, 0, header.Length) < header.Length)
						return null;
			}
			catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException || ex is ArgumentException)
			{
				return null;
			}
			return Rect(BitConverter.ToDouble(header, 36), BitConverter.ToDouble(header, 44), BitConverter.ToDouble(header, 52), BitConverter.ToDouble(header, 60));
		}

		private static DVRectangle Rect(double x1, double y1, double x2, double y2)
		{
			DVRectangle r;
			r.x1 = x1; r.y1 = y1; r.x2 = x2; r.y2 = y2;
			return r;
		}

		private void Zoom(double factor)
		{
			DVRectangle v = View;
			double cx = (v.x1 + v.x2) / 2, cy = (v.y1 + v.y2) / 2;
			double w = (v.x2 - v.x1) * factor / 2, h = (v.y2 - v.y1) * factor / 2;
			view = Rect(cx - w, cy - h, cx + w, cy + h);
			ViewChanged();
		}

		public void ZoomIn() { Zoom(0.5); }
		public void ZoomOut() { Zoom(2); }

		public void ZoomAll()
		{
			view = null;
			ViewChanged();
		}

		/// <summary>Pan mode: a left-button drag then moves the view by the distance dragged.</summary>
		public void Pan()
		{
			panMode = true;
		}

		private void ViewChanged()
		{
			Raise(sink => sink.OnViewChanged());
			Raise(sink => sink.OnShouldRedraw());
		}

		/// <summary>
		/// Renders the picture at the size ResizeOCX set: each layer's extent as a rectangle labelled
		/// with its name, a layer with no extent listed by name, and the view in the lower left corner.
		/// </summary>
		public void Redraw()
		{
			Bitmap picture = new Bitmap(Math.Max(1, pictureSize.Width), Math.Max(1, pictureSize.Height));
			List<DVRectangle?> extents = LayerItems.ConvertAll(layer => ReadExtent(layer.Shapefile));
			DVRectangle v = view ?? Union(extents);
			double sx = picture.Width / (v.x2 - v.x1), sy = picture.Height / (v.y2 - v.y1);
			using (Graphics g = Graphics.FromImage(picture))
			{
				g.Clear(Color.White);
				int listed = 0;
				for (int i = 0; i < LayerItems.Count; i++)
				{
					LayerObject layer = LayerItems[i];
					DVRectangle? extent = extents[i];
					if (extent == null)
					{
						g.DrawString(layer.LayerName, Font, Brushes.Black, 4, 4 + Font.Height * listed++);
						continue;
					}
					DVRectangle e = extent.Value;
					float left = (float)((e.x1 - v.x1) * sx), top = (float)((v.y2 - e.y2) * sy);
					g.DrawRectangle(Pens.Blue, left, top, (float)((e.x2 - e.x1) * sx), (float)((e.y2 - e.y1) * sy));
					g.DrawString(layer.LayerName, Font, Brushes.Blue, left + 2, top + 2);
				}
				g.DrawString(string.Format("View {0:G6}, {1:G6} - {2:G6}, {3:G6}", v.x1, v.y1, v.x2, v.y2), Font, Brushes.Black, 4, picture.Height - Font.Height - 4);
			}
			if (Picture != null)
				Picture.Dispose();
			Picture = picture;
			Invalidate();
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			if (Picture != null)
				e.Graphics.DrawImage(Picture, 0, 0);
			base.OnPaint(e);
			Raise(sink => sink.OnPaint());
		}

		protected override void OnResize(EventArgs e)
		{
			base.OnResize(e);
			Raise(sink => sink.OnShouldRedraw());
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (e.Button != MouseButtons.Left)
				return;
			if (panMode)
				dragStart = e.Location;
			Raise(sink => sink.OnLeftButtonDown());
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (e.Button == MouseButtons.Right)
				Raise(sink => sink.OnRightClicked());
			if (e.Button != MouseButtons.Left)
				return;
			Raise(sink => sink.OnLeftButtonUp());
			if (dragStart == null)
				return;
			DVRectangle v = View;
			double dx = (e.X - dragStart.Value.X) * (v.x2 - v.x1) / ClientSize.Width;
			double dy = (e.Y - dragStart.Value.Y) * (v.y2 - v.y1) / ClientSize.Height;
			dragStart = null;
			view = Rect(v.x1 - dx, v.y1 + dy, v.x2 - dx, v.y2 + dy);
			ViewChanged();
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			Raise(sink => sink.OnCursorMoved());
		}

		protected override void OnClick(EventArgs e)
		{
			base.OnClick(e);
			Raise(sink => sink.OnClick());
		}

		protected override void OnDoubleClick(EventArgs e)
		{
			base.OnDoubleClick(e);
			Raise(sink => sink.OnDblClick());
		}

		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			short key = (short)e.KeyChar;
			Raise(sink => sink.OnKeyPress(ref key));
			e.KeyChar = (char)key;
			base.OnKeyPress(e);
		}

		protected override void OnHandleCreated(EventArgs e)
		{
			base.OnHandleCreated(e);
			Raise(sink => sink.OnCreate());
		}

		protected override void OnHandleDestroyed(EventArgs e)
		{
			Raise(sink => sink.OnDestroy());
			base.OnHandleDestroyed(e);
		}

		protected override void OnEnter(EventArgs e)
		{
			base.OnEnter(e);
			Raise(sink => sink.OnActivate());
		}

		protected override void OnLeave(EventArgs e)
		{
			base.OnLeave(e);
			Raise(sink => sink.OnDeactivate());
		}

		private void Raise(Action<IDecView4Events> call)
		{
			foreach (IDecView4Events sink in new List<IDecView4Events>(sinks.Values))
				call(sink);
		}

		/// <summary>The control's one connection point, the one for IDecView4Events.</summary>
		public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP)
		{
			if (riid != typeof(IDecView4Events).GUID)
				throw new COMException("No connection point for " + riid, unchecked((int)0x80040200));
			ppCP = this;
		}

		public void Advise(object pUnkSink, out int pdwCookie)
		{
			pdwCookie = ++lastCookie;
			// Advise casts the sink directly to IDecView4Events, so a sink without that interface
			// throws InvalidCastException here. Under the COM IConnectionPoint.Advise contract,
			// the connection point instead queries the sink for the interface and reports failure
			// as CONNECT_E_CANNOTCONNECT.
			sinks.Add(pdwCookie, (IDecView4Events)pUnkSink);
		}

		public void Unadvise(int dwCookie)
		{
			// A cookie that is unknown or already removed is silently ignored, because
			// Dictionary.Remove just returns false. Under the COM IConnectionPoint.Unadvise
			// contract, such a cookie is reported as CONNECT_E_NOCONNECTION.
			sinks.Remove(dwCookie);
		}

		public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
		/// <summary>
		/// This and GetConnectionPointContainer throw NotImplementedException in this stub. Under
		/// the COM IConnectionPoint contract, GetConnectionInterface gives the IID of the outgoing
		/// interface, here IDecView4Events, and GetConnectionPointContainer gives the container
		/// that owns the point, here this same control.
		/// </summary>
		public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
		public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
		public void EnumConnections(out UCOMIEnumConnections ppEnum) { throw new NotImplementedException(); }
	}

	/// <summary>A layer: its name, its shapefile and its attribute table.</summary>
	public class DecView4Layer : LayerObject
	{
		private readonly DecView4AttributeTable table = new DecView4AttributeTable();

		public string LayerName { get; set; }
		public string Shapefile { get; set; }
		public AttributeTableObject AttributeTable { get { return table; } }

		void ILayerObject.Draw(bool isLocality) { throw new NotImplementedException(); }
		void ILayerObject.DrawLabels() { throw new NotImplementedException(); }
		void ILayerObject.OpenVectorSource(bool openAttr) { throw new NotImplementedException(); }
		void ILayerObject.CloseVectorSource() { throw new NotImplementedException(); }
		void ILayerObject.SetImageRectangle(double x1, double y1, double x2, double y2, int imagex1, int imagey1, int imagex2, int imagey2) { throw new NotImplementedException(); }
		void ILayerObject.GetImageRectangle(ref double x1, ref double y1, ref double x2, ref double y2, ref int imagex1, ref int imagey1, ref int imagex2, ref int imagey2) { throw new NotImplementedException(); }
		int ILayerObject.getClosestFeature(double x, double y) { throw new NotImplementedException(); }
		void ILayerObject.ZoomtoFeature(int id) { throw new NotImplementedException(); }
		void ILayerObject.DrawFeatureByID(int id, StyleObject style, bool highlight) { throw new NotImplementedException(); }
		double ILayerObject.FeatureLength(int id) { throw new NotImplementedException(); }
		double ILayerObject.FeatureArea(int id) { throw new NotImplementedException(); }
		void ILayerObject.IndicateFeature() { throw new NotImplementedException(); }
		void ILayerObject.SetIndicatedPos(int x, int y) { throw new NotImplementedException(); }
		void ILayerObject.CreateShapefile(string Shapefile, int FeatureType) { throw new NotImplementedException(); }
		void ILayerObject.AppendFeature(int partCount) { throw new NotImplementedException(); }
		bool ILayerObject.AppendPart(int pointCount) { throw new NotImplementedException(); }
		bool ILayerObject.AppendFeaturePoint(double x, double y, double z) { throw new NotImplementedException(); }
		bool ILayerObject.CommitFeature() { throw new NotImplementedException(); }
		void ILayerObject.ClearFeatures(string Shapefile) { throw new NotImplementedException(); }
		void ILayerObject.AppendPointFeature(double x, double y) { throw new NotImplementedException(); }
		void ILayerObject.ZoomFeatureBuffer(int id, double bufferDistance) { throw new NotImplementedException(); }
		void ILayerObject.GetFeatureRect(int id, ref double x1, ref double y1, ref double x2, ref double y2) { throw new NotImplementedException(); }
		void ILayerObject.ReleaseObjects() { throw new NotImplementedException(); }
		void ILayerObject.DrawCharts() { throw new NotImplementedException(); }
		int ILayerObject.GetPartCount(int featureid) { throw new NotImplementedException(); }
		int ILayerObject.GetCoordCount(int partindex) { throw new NotImplementedException(); }
		double ILayerObject.GetCoordX(int coordindex) { throw new NotImplementedException(); }
		double ILayerObject.GetCoordY(int index) { throw new NotImplementedException(); }
	}

	/// <summary>A layer's attribute table: the table file it reads.</summary>
	public class DecView4AttributeTable : AttributeTableObject
	{
		public string TableQuery { get; set; }

		AttrFieldObject IAttributeTableObject.GetField(int index) { throw new NotImplementedException(); }
		void IAttributeTableObject.OpenTableQuery() { throw new NotImplementedException(); }
		void IAttributeTableObject.CloseTableQuery() { throw new NotImplementedException(); }
		bool IAttributeTableObject.GotoFeature(int featureid, bool relative) { throw new NotImplementedException(); }
		void IAttributeTableObject.CalculateThemes(string field, ThemeCalculationMethods thememethod, int rangecount, int colour1, int colour2) { throw new NotImplementedException(); }
		double IAttributeTableObject.GetFieldDoubleValue(string field) { throw new NotImplementedException(); }
		string IAttributeTableObject.GetFieldStringValue(string field) { throw new NotImplementedException(); }
		StyleObject IAttributeTableObject.GetFeatureThemeStyle(int layerindex, int featureid) { throw new NotImplementedException(); }
		int IAttributeTableObject.FindFeature(string field, string Value, bool partialKey) { throw new NotImplementedException(); }
		void IAttributeTableObject.ClearFields() { throw new NotImplementedException(); }
		AttrFieldObject IAttributeTableObject.AppendField() { throw new NotImplementedException(); }
		void IAttributeTableObject.UpdateField(int index, AttrFieldObject field) { throw new NotImplementedException(); }
		bool IAttributeTableObject.CreateDBFTable(string dbfname) { throw new NotImplementedException(); }
		void IAttributeTableObject.ReleaseObjects() { throw new NotImplementedException(); }
	}
}
