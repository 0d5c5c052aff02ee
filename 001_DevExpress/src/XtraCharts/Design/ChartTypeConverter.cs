using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace DevExpress.XtraCharts.Design {
    /// <summary>
    /// Base converter of the chart types: it exposes the value's own properties.
    /// </summary>
    public class ChartTypeConverter : TypeConverter {
        public override bool GetPropertiesSupported(ITypeDescriptorContext context) {
            return true;
        }

        public override PropertyDescriptorCollection GetProperties(ITypeDescriptorContext context, object value, Attribute[] attributes) {
            return TypeDescriptor.GetProperties(value, attributes);
        }
    }

    public static class FilterPropertiesUtils {
        /// <summary>
        /// Returns the collection less the properties whose names are given.
        /// </summary>
        public static PropertyDescriptorCollection FilterProperties(PropertyDescriptorCollection collection, string[] names) {
            List<PropertyDescriptor> kept = new List<PropertyDescriptor>();
            foreach (PropertyDescriptor descriptor in collection) {
                if (Array.IndexOf(names, descriptor.Name) < 0)
                    kept.Add(descriptor);
            }
            return new PropertyDescriptorCollection(kept.ToArray());
        }
    }
}
