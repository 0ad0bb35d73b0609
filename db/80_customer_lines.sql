-- The customer screen's family-member, job and job-parameter lines are inserted without an id
-- (Frm_Customers3.Save.vb save_customer, Frm_Customers3.FamilyAndPictures.vb Tb_JobsAdd_Click) and then found, edited and
-- deleted by it: the ids are numbered by the table, as db/80_masters_customers.sql defines them.
ALTER TABLE customer_familymembers ADD KEY IF NOT EXISTS (customerFamilyMember_id),
  MODIFY customerFamilyMember_id int NOT NULL AUTO_INCREMENT;
ALTER TABLE customer_jobs ADD KEY IF NOT EXISTS (CustomerJob_Id),
  MODIFY CustomerJob_Id int NOT NULL AUTO_INCREMENT;
ALTER TABLE customer_jobs_d ADD KEY IF NOT EXISTS (CustomerJobD_Id),
  MODIFY CustomerJobD_Id int NOT NULL AUTO_INCREMENT;

-- Trade schemes are numbered by NextAvailableID's MAX(display_id)+1, listed and browsed in
-- display id order: the harvest typed the id as text, so from the tenth scheme on the next id
-- repeated one ('9' sorts after '10').
ALTER TABLE transallowance MODIFY COLUMN display_id bigint NOT NULL DEFAULT 0;
