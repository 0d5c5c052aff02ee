/*
 * Enumerates the two series selection modes, Series and Point.
 */
namespace DevExpress.XtraCharts {
	public enum SeriesSelectionMode {
		Series,
		Point,
	}
}
