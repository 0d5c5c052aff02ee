// Stand-in for the criteria classes of the DevExpress.Data.Filtering namespace that the store
// stand-in (Xpo.cs) evaluates: AND groups and binary comparisons on a member path.
using System;
using System.Collections.Generic;
using System.Reflection;
using DevExpress.Xpo;

namespace DevExpress.Data.Filtering {
    /// <summary>
    /// This stub has only three comparison kinds. The library's BinaryOperatorType also has
    /// NotEqual, Greater, Less and others, and this evaluator handles none of them.
    /// </summary>
    public enum BinaryOperatorType { Equal, GreaterOrEqual, LessOrEqual }

    public abstract class CriteriaOperator {
        /// <summary>
        /// Both operands must fit; an empty group operand adds nothing.
        /// </summary>
        public static GroupOperator And(CriteriaOperator left, CriteriaOperator right) {
            GroupOperator group = new GroupOperator();
            group.Add(left);
            group.Add(right);
            return group;
        }

        internal abstract bool Fit(object target);
    }

    public class GroupOperator : CriteriaOperator {
        readonly List<CriteriaOperator> operands = new List<CriteriaOperator>();

        internal void Add(CriteriaOperator operand) {
            GroupOperator group = operand as GroupOperator;
            if (group != null)
                operands.AddRange(group.operands);
            else if (operand != null)
                operands.Add(operand);
        }

        internal override bool Fit(object target) {
            foreach (CriteriaOperator operand in operands) {
                if (!operand.Fit(target))
                    return false;
            }
            return true;
        }
    }

    public class BinaryOperator : CriteriaOperator {
        readonly string propertyPath;
        readonly object value;
        readonly BinaryOperatorType type;

        public BinaryOperator(string propertyName, object value) : this(propertyName, value, BinaryOperatorType.Equal) {
        }

        public BinaryOperator(string propertyName, object value, BinaryOperatorType type) {
            this.propertyPath = propertyName;
            this.value = value;
            this.type = type;
        }

        internal override bool Fit(object target) {
            object left = ReadPath(target, propertyPath);
            object right = value;
            // A reference compares with a key value through its Oid.
            if (left is XPObject && !(right is XPObject))
                left = ((XPObject)left).Oid;
            if (right is XPObject && !(left is XPObject))
                right = ((XPObject)right).Oid;
            if (left == null || right == null)
                return type == BinaryOperatorType.Equal && left == null && right == null;
            int order = Compare(left, right);
            switch (type) {
                case BinaryOperatorType.GreaterOrEqual: return order >= 0;
                case BinaryOperatorType.LessOrEqual: return order <= 0;
                default: return order == 0;
            }
        }

        static int Compare(object left, object right) {
            if (left is XPObject || right is XPObject)
                return ReferenceEquals(left, right) ? 0 : 1;
            if (left is string || right is string)
                return string.CompareOrdinal(Convert.ToString(left), Convert.ToString(right));
            if (left is DateTime || right is DateTime)
                return Convert.ToDateTime(left).CompareTo(Convert.ToDateTime(right));
            return Convert.ToDecimal(left).CompareTo(Convert.ToDecimal(right));
        }

        /// <summary>
        /// Reads a dotted path of public fields or properties ("Link.Oid"); null when a step is null.
        /// </summary>
        internal static object ReadPath(object target, string path) {
            foreach (string name in path.Split('.')) {
                if (target == null)
                    return null;
                target = ReadMember(target, name);
            }
            return target;
        }

        internal static object ReadMember(object target, string name) {
            Type type = target.GetType();
            PropertyInfo property = type.GetProperty(name, BindingFlags.Public | BindingFlags.Instance);
            if (property != null)
                return property.GetValue(target, null);
            FieldInfo field = type.GetField(name, BindingFlags.Public | BindingFlags.Instance);
            if (field != null)
                return field.GetValue(target);
            throw new ArgumentException("No member " + name + " in " + type.Name);
        }
    }
}
