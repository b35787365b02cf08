#pragma warning disable 1591

namespace AecXBase
{
    /// <summary>
    /// Specifies the allowed operations on mass elements.
    /// </summary>
    [global::System.Runtime.InteropServices.Guid("E8BFD306-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecMassOperation : int
    {
        /// <summary>
        /// Indicates that this mass element is added to the rest of the shape.
        /// </summary>
        aecMassOperationAdd = 0,
        /// <summary>
        /// Indicates that this mass element is subtracted from the rest of the shape.
        /// </summary>
        aecMassOperationSubtract = 1,
        /// <summary>
        /// Indicates that the intersection of this mass element with all previous mass elements becomes the current shape.
        /// </summary>
        aecMassOperationIntersect = 2,
    }
}
