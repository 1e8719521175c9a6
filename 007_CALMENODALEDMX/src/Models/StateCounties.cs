/*
 * Extends STATE_COUNTIES with twenty arrays of six nullable decimals. These regroup its numbered
 * FRM, TO, RND, FTR and PER 1204 fields by set (1 to 4) and position (0 to 5). The arrays are
 * allocated at construction but hold null in every slot until PopulateArray runs. They are copies,
 * not views, so they do not follow later changes to the base fields. Call PopulateArray after the
 * base values are loaded and again after any edit.
 */
using System;

namespace CALMENO.DAL.EDMX.Models
{
    public class StateCounties : STATE_COUNTIES
    {
        /// <summary>
        /// Copies base fields into the arrays by a fixed rule. In a suffix such as _23, the last
        /// digit picks the set (array ending _3) and the first digit picks the index (2). So
        /// FRM1204_01 lands in cCatFrom1204_1[0] and PER1204_54 in cCatPer1204_4[5]. Values are
        /// copied as Nullable&lt;decimal&gt;, so a null base field stays null in its slot.
        /// </summary>
        public void PopulateArray()
        {
            // Set 1: every source suffix ends in 1, and the suffix's first digit 0 to 5 gives the
            // index.
            cCatFrom1204_1[0]=base.FRM1204_01; cCatFrom1204_1[1]=base.FRM1204_11; cCatFrom1204_1[2]=base.FRM1204_21; cCatFrom1204_1[3]=base.FRM1204_31; cCatFrom1204_1[4]=base.FRM1204_41; cCatFrom1204_1[5]=base.FRM1204_51; 
            cCatTo1204_1[0]=base.TO1204_01; cCatTo1204_1[1]=base.TO1204_11; cCatTo1204_1[2]=base.TO1204_21; cCatTo1204_1[3]=base.TO1204_31; cCatTo1204_1[4]=base.TO1204_41; cCatTo1204_1[5]=base.TO1204_51; 
            cCatRound1204_1[0]=base.RND1204_01; cCatRound1204_1[1]=base.RND1204_11; cCatRound1204_1[2]=base.RND1204_21; cCatRound1204_1[3]=base.RND1204_31; cCatRound1204_1[4]=base.RND1204_41; cCatRound1204_1[5]=base.RND1204_51; 
            cCatFactr1204_1[0]=base.FTR1204_01; cCatFactr1204_1[1]=base.FTR1204_11; cCatFactr1204_1[2]=base.FTR1204_21; cCatFactr1204_1[3]=base.FTR1204_31; cCatFactr1204_1[4]=base.FTR1204_41; cCatFactr1204_1[5]=base.FTR1204_51; 
            cCatPer1204_1[0]=base.PER1204_01; cCatPer1204_1[1]=base.PER1204_11; cCatPer1204_1[2]=base.PER1204_21; cCatPer1204_1[3]=base.PER1204_31; cCatPer1204_1[4]=base.PER1204_41; cCatPer1204_1[5]=base.PER1204_51; 
            
            // Set 2: same pattern with suffixes ending in 2.
            cCatFrom1204_2[0]=base.FRM1204_02; cCatFrom1204_2[1]=base.FRM1204_12; cCatFrom1204_2[2]=base.FRM1204_22; cCatFrom1204_2[3]=base.FRM1204_32; cCatFrom1204_2[4]=base.FRM1204_42; cCatFrom1204_2[5]=base.FRM1204_52; 
            cCatTo1204_2[0]=base.TO1204_02; cCatTo1204_2[1]=base.TO1204_12; cCatTo1204_2[2]=base.TO1204_22; cCatTo1204_2[3]=base.TO1204_32; cCatTo1204_2[4]=base.TO1204_42; cCatTo1204_2[5]=base.TO1204_52; 
            cCatRound1204_2[0]=base.RND1204_02; cCatRound1204_2[1]=base.RND1204_12; cCatRound1204_2[2]=base.RND1204_22; cCatRound1204_2[3]=base.RND1204_32; cCatRound1204_2[4]=base.RND1204_42; cCatRound1204_2[5]=base.RND1204_52; 
            cCatFactr1204_2[0]=base.FTR1204_02; cCatFactr1204_2[1]=base.FTR1204_12; cCatFactr1204_2[2]=base.FTR1204_22; cCatFactr1204_2[3]=base.FTR1204_32; cCatFactr1204_2[4]=base.FTR1204_42; cCatFactr1204_2[5]=base.FTR1204_52; 
            cCatPer1204_2[0]=base.PER1204_02; cCatPer1204_2[1]=base.PER1204_12; cCatPer1204_2[2]=base.PER1204_22; cCatPer1204_2[3]=base.PER1204_32; cCatPer1204_2[4]=base.PER1204_42; cCatPer1204_2[5]=base.PER1204_52; 
            
            // Set 3: suffixes ending in 3.
            cCatFrom1204_3[0]=base.FRM1204_03; cCatFrom1204_3[1]=base.FRM1204_13; cCatFrom1204_3[2]=base.FRM1204_23; cCatFrom1204_3[3]=base.FRM1204_33; cCatFrom1204_3[4]=base.FRM1204_43; cCatFrom1204_3[5]=base.FRM1204_53; 
            cCatTo1204_3[0]=base.TO1204_03; cCatTo1204_3[1]=base.TO1204_13; cCatTo1204_3[2]=base.TO1204_23; cCatTo1204_3[3]=base.TO1204_33; cCatTo1204_3[4]=base.TO1204_43; cCatTo1204_3[5]=base.TO1204_53; 
            cCatRound1204_3[0]=base.RND1204_03; cCatRound1204_3[1]=base.RND1204_13; cCatRound1204_3[2]=base.RND1204_23; cCatRound1204_3[3]=base.RND1204_33; cCatRound1204_3[4]=base.RND1204_43; cCatRound1204_3[5]=base.RND1204_53; 
            cCatFactr1204_3[0]=base.FTR1204_03; cCatFactr1204_3[1]=base.FTR1204_13; cCatFactr1204_3[2]=base.FTR1204_23; cCatFactr1204_3[3]=base.FTR1204_33; cCatFactr1204_3[4]=base.FTR1204_43; cCatFactr1204_3[5]=base.FTR1204_53; 
            cCatPer1204_3[0]=base.PER1204_03; cCatPer1204_3[1]=base.PER1204_13; cCatPer1204_3[2]=base.PER1204_23; cCatPer1204_3[3]=base.PER1204_33; cCatPer1204_3[4]=base.PER1204_43; cCatPer1204_3[5]=base.PER1204_53; 
            
              // Set 4: suffixes ending in 4, the last group the base fields provide.
              cCatFrom1204_4[0]=base.FRM1204_04; cCatFrom1204_4[1]=base.FRM1204_14; cCatFrom1204_4[2]=base.FRM1204_24; cCatFrom1204_4[3]=base.FRM1204_34; cCatFrom1204_4[4]=base.FRM1204_44; cCatFrom1204_4[5]=base.FRM1204_54; 
             cCatTo1204_4[0]=base.TO1204_04; cCatTo1204_4[1]=base.TO1204_14; cCatTo1204_4[2]=base.TO1204_24; cCatTo1204_4[3]=base.TO1204_34; cCatTo1204_4[4]=base.TO1204_44; cCatTo1204_4[5]=base.TO1204_54; 
             cCatRound1204_4[0]=base.RND1204_04; cCatRound1204_4[1]=base.RND1204_14; cCatRound1204_4[2]=base.RND1204_24; cCatRound1204_4[3]=base.RND1204_34; cCatRound1204_4[4]=base.RND1204_44; cCatRound1204_4[5]=base.RND1204_54; 
             cCatFactr1204_4[0]=base.FTR1204_04; cCatFactr1204_4[1]=base.FTR1204_14; cCatFactr1204_4[2]=base.FTR1204_24; cCatFactr1204_4[3]=base.FTR1204_34; cCatFactr1204_4[4]=base.FTR1204_44; cCatFactr1204_4[5]=base.FTR1204_54; 
             cCatPer1204_4[0]=base.PER1204_04; cCatPer1204_4[1]=base.PER1204_14; cCatPer1204_4[2]=base.PER1204_24; cCatPer1204_4[3]=base.PER1204_34; cCatPer1204_4[4]=base.PER1204_44; cCatPer1204_4[5]=base.PER1204_54; 
        }

        /// <summary>
        /// Six slots per array match indices 0 to 5 in PopulateArray. Adding a seventh base field
        /// per set would need each array size raised here as well as a new assignment.
        /// </summary>
        public Nullable<decimal>[] cCatFrom1204_1 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatTo1204_1 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatRound1204_1 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatFactr1204_1 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatPer1204_1 = new Nullable<decimal>[6];

        /// <summary>
        /// Set 2 arrays, filled from fields whose suffix ends in 2.
        /// </summary>
        public Nullable<decimal>[] cCatFrom1204_2 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatTo1204_2 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatRound1204_2 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatFactr1204_2 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatPer1204_2 = new Nullable<decimal>[6];

        /// <summary>
        /// Set 3 arrays, filled from suffixes ending in 3.
        /// </summary>
        public Nullable<decimal>[] cCatFrom1204_3 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatTo1204_3 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatRound1204_3 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatFactr1204_3 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatPer1204_3 = new Nullable<decimal>[6];

        /// <summary>
        /// Set 4 arrays, filled from suffixes ending in 4.
        /// </summary>
        public Nullable<decimal>[] cCatFrom1204_4 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatTo1204_4 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatRound1204_4 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatFactr1204_4 = new Nullable<decimal>[6];
        public Nullable<decimal>[] cCatPer1204_4 = new Nullable<decimal>[6];
        
    }
}
