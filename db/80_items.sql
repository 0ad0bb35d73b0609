-- Columns the item screens read and write that the harvested schema lacks.
ALTER TABLE items_maintenanceparam ADD COLUMN IF NOT EXISTS items_MaintenanceParam_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Parameter varchar(255) NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS Status_C int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Status_R int NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS Status_X int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Unit varchar(255) NOT NULL DEFAULT '';
-- The service times are numbers the item screen writes from its text boxes (MyConvertToDecimal)
-- and shows back as text; no code reads them as dates.
ALTER TABLE items MODIFY COLUMN MajorServiceTime decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN MinorServiceTime decimal(18,4) NOT NULL DEFAULT 0;
-- The recipe grids (Frm_Items3 Fill_All and Grd_Receipes2M_CellEnter) read seq_id of headers and
-- lines; the line dialog writes it.
ALTER TABLE items_receipe2_m ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE items_receipe2_d ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
