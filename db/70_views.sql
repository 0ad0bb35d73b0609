-- Views the code queries as tables (qry_*). qry_saletax_landedcost and
-- qry_saletaxextraexp_rationalized are in 97_gaps.sql.

-- Invoice totals per invoice (read as ifnull(saletaxm_total,0) ... where saletaxm_id=).
CREATE VIEW qry_saletax AS
  SELECT saletax_d.saletaxm_id, SUM(saletax_d.amount) AS saletaxm_total
  FROM saletax_d
  GROUP BY saletax_d.saletaxm_id;
