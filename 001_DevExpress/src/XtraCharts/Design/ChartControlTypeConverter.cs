/*
 * Removes RuntimeSeriesSelectionMode from a ChartControl's property list while its
 * RuntimeSelection flag is off, and returns the base properties unchanged in every other case.
 */
using System;
using System.ComponentModel;

namespace DevExpress.XtraCharts.Design {
    public class ChartControlTypeConverter : ChartTypeConverter {
        static bool ShouldHideRuntimeSelectionMode(ChartControl chartControl) {
            return !chartControl.RuntimeSelection;
        }

        public override PropertyDescriptorCollection GetProperties(ITypeDescriptorContext context, object value, Attribute[] attributes) {
            PropertyDescriptorCollection collection = base.GetProperties(context, value, attributes);
            ChartControl chartControl = value as ChartControl;
            // Any value that is not a ChartControl, including null, gets the base collection as
            // is.
            if (chartControl == null)
                return collection;
            // While RuntimeSelection is true, the property stays visible.
            if (!ShouldHideRuntimeSelectionMode(chartControl))
                return collection;
            return FilterPropertiesUtils.FilterProperties(collection, new string[] { "RuntimeSeriesSelectionMode" });
        }
    }
}
