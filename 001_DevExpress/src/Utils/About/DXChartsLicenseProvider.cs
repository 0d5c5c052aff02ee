/*
 * Specializes DXLicenseProvider by overriding only Kind, to return ProductKind.Charts; everything
 * else comes from the base.
 */
using System.Drawing.Design;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Win;
using DevExpress.XtraCharts;

namespace DevExpress.Utils.About {
	public class DXChartsLicenseProvider : DXLicenseProvider {
		protected override ProductKind Kind { get { return ProductKind.Charts; } }
	}
}
