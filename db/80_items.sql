-- Columns the item screens read and write that the harvested schema lacks.
ALTER TABLE items_maintenanceparam ADD COLUMN IF NOT EXISTS items_MaintenanceParam_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Parameter varchar(255) NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS Status_C int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Status_R int NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS Status_X int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Unit varchar(255) NOT NULL DEFAULT '';
