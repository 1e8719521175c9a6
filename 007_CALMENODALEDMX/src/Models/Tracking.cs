/*
 * Extends TRACKMSTR with a single OperatorName string property.
 */
using System;

namespace CALMENO.DAL.EDMX.Models
{
    public class Tracking : TRACKMSTR
    {
        public String OperatorName { get; set; }
    }
}
